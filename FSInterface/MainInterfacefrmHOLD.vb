' Keeps one SimConnect session with the simulator and turns its replies into public fields and
' flags that other code reads. _Connect creates the session, and initDataRequest registers the
' data definitions, system events and handlers. Nothing is handled until Receive is called,
' because ReceiveMessage dispatches queued messages to the simconnect_ handlers on the calling
' thread. User aircraft and radio values land in the fs fields, system events raise flags such as
' ResetFlag, and Request_LocalAC fills LocalAC with nearby airborne aircraft. The weather members
' set custom mode, stations and METAR observations, and Timer1 retries the connection while
' Connected is False.
Imports WorldData.Weather
Imports Utility
Imports Utility.Logging
Imports System.Threading
Imports System.Runtime.InteropServices
Imports Microsoft.FlightSimulator.SimConnect

Public Class MainInterfacefrmHOLD

#Region "Variable Declarations"

    ''' <summary>
    ''' Passed to the SimConnect constructor as its user event ID, alongside a null window handle.
    ''' </summary>
    Private Const WM_USER_SIMCONNECT As Integer = &H492
    ''' <summary>
    ''' Latest user aircraft and radio values, copied from each REQUEST_1 and REQUEST_2 reply;
    ''' _Disconnect does not clear them, so they keep their last values after the session ends.
    ''' </summary>
    Public fslatitude As Single
    Public fslongitude As Single
    Public fstrueheading As Integer
    Public fsgroundaltitude As Integer
    Public fscom1frequency As Single
    Public fscom2frequency As Single
    Public fscomreceiveall As Boolean
    Public fscom1status As Byte
    Public fscom2status As Byte
    Public fsaltitude As Single ' feet
    ''' <summary>
    ''' Stays Nothing until the first REQUEST_1 reply, and the nearby-aircraft handler ignores every
    ''' reply until then.
    ''' </summary>
    Public fsATCID As String
    Public fsweight As Single  ' pounds
    Public fssimonground As Boolean
    Public fscom1transmit As Boolean
    Public fscom2transmit As Boolean
    ''' <summary>
    ''' Holds the last METAR received; GetMETAR resets it to Nothing and the polling thread waits
    ''' until it is set again.
    ''' </summary>
    Public FSWxObs As String = Nothing
    ''' <summary>
    ''' Set True only by the open message, not when the constructor returns, so it stays False until
    ''' Receive has run after _Connect.
    ''' </summary>
    Public Connected As Boolean = False
    Private ConnectTrigger As Boolean = False
    ''' <summary>
    ''' Shared, so every instance of the form uses the same session.
    ''' </summary>
    Public Shared my_simconnect As SimConnect = Nothing
    Public AppHandle As IntPtr = Nothing
    ''' <summary>
    ''' This class only ever sets ResetFlag, LocChangeFlag and ResetVirtual to True; nothing here
    ''' sets them back.
    ''' </summary>
    Public ResetFlag As Boolean = False 'triggers network reset (slew)
    Public LocChangeFlag As Boolean = False
    Public ResetVirtual As Boolean = False
    Public SimisRunning As Boolean = False
    ''' <summary>
    ''' Tick counter for Timer1's reconnect check.
    ''' </summary>
    Public conctr As Integer = 0
    ''' <summary>
    ''' Rebuilt for each Request_LocalAC round; it holds only airborne aircraft, stored as text.
    ''' </summary>
    Public LocalAC() As WorldData.Weather.LocalACType
    ''' <summary>
    ''' Stamped with the local time on every user data reply.
    ''' </summary>
    Dim LastRequestUpdate As DateTime = Nothing
#End Region

#Region "Enums and Structures"
    'Structure definitions for registering and receiving data from the sim.
    'Long should be mapped to Int64, Int -> Int32, Short -> Int16.

    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Public Structure AircraftData
        ''' <summary>
        ''' Field order and types must match the Struct1 entries one for one, because the reply
        ''' bytes are unpacked in sequence. Boolean marshals as a 4-byte value, which matches the
        ''' INT32 entry.
        ''' </summary>
        Public latitude As Double
        Public longitude As Double
        Public trueheading As Double
        Public groundaltitude As Double
        Public altitude As Double
        Public simonground As Boolean
        Public weight As Double
        ' this is how you declare a fixed size string
        <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=32)> _
        Public ATCID As String
    End Structure

    ''' <summary>
    ''' Matches Struct2 in order; the BCD16 frequencies are requested as FLOAT64, so they arrive as
    ''' Doubles.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Public Structure RadioData
        Public com1frequency As Double
        Public com2frequency As Double
        Public comreceiveall As Boolean
        Public com1status As Integer
        Public com2status As Integer
        Public com1transmit As Boolean
        Public com2transmit As Boolean
    End Structure

    ''' <summary>
    ''' Written with SetDataOnSimObject, never read. Its INT32 fields follow the Rudder, Elevator,
    ''' Aileron order of Struct3.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Public Structure FlightControlData
        Public RudderPosition As Integer
        Public ElevatorPosition As Integer
        Public AileronPosition As Integer
    End Structure

    ''' <summary>
    ''' Sent as Struct4: a single FLOAT64 body-Z rotation rate in radians per second.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, Pack:=1)> _
    Public Structure RotationData
        Public RotationZ As Double
    End Structure

    ''' <summary>
    ''' Request IDs tag each reply so the handlers can tell which request it answers; REQUEST_PS
    ''' tags the weather station create and remove calls.
    ''' </summary>
    Public Enum DATA_REQUESTS As Integer
        REQUEST_1
        REQUEST_2
        REQUEST_WEATHER
        REQUEST_PS  'Permanent Station
        REQUEST_AIRCRAFT
    End Enum

    ''' <summary>
    ''' Each ID groups the AddToDataDefinition entries made in initDataRequest.
    ''' </summary>
    Public Enum DEFINITIONS As Integer
        Struct1
        Struct2
        Struct3
        Struct4
    End Enum

    ''' <summary>
    ''' Client IDs for the subscribed system events; EVENT_TEXT only identifies the text sent by
    ''' SendMessage.
    ''' </summary>
    Public Enum EVENT_ID As Integer
        EVENT_SIMSTART
        EVENT_LOCATIONCHANGED
        EVENT_SIM
        EVENT_CRASHRESET
        EVENT_TEXT
    End Enum
#End Region

    ''' <summary>
    ''' Must be called repeatedly from outside this class, because nothing else makes the handlers
    ''' run. Any failure drops the session through _Disconnect, so Timer1 can reconnect later.
    ''' </summary>
    Public Sub Receive()
        Try
            If my_simconnect IsNot Nothing Then my_simconnect.ReceiveMessage()
        Catch ex As Exception
            AddMessage("Problem receiving SimConnect data: " & ex.Message, CategoryType.ErrorCategory, Nothing)
            _Disconnect()
        End Try
    End Sub

    ''' <summary>
    ''' Runs once for each new session, called from _Connect. Definitions are filled before
    ''' RegisterDataDefineStruct binds a structure to them. Only COMException is caught here; other
    ''' exceptions reach _Connect's catch.
    ''' </summary>
    Private Sub initDataRequest()

        Try

            'listen to connect and quit msgs
            AddHandler my_simconnect.OnRecvOpen, AddressOf simconnect_OnRecvOpen
            AddHandler my_simconnect.OnRecvQuit, AddressOf simconnect_OnRecvQuit
            AddHandler my_simconnect.OnRecvException, AddressOf simconnect_OnRecvException

            'Initialize sim data definitions
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Latitude", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Longitude", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Heading Degrees True", "degrees", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Ground Altitude", "meters", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Plane Altitude", "feet", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Sim on Ground", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "Total Weight", "pounds", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            ' STRING32 gives a fixed 32-byte field, matching the SizeConst of AircraftData.ATCID.
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct1, "ATC ID", Nothing, SIMCONNECT_DATATYPE.STRING32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            'the "name" field, should match the XML name entry in the data definition

            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Active Frequency", "frequency bcd16", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Active Frequency", "frequency bcd16", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com Receive All", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Status", "enum", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Status", "enum", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com1 Transmit", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct2, "Com2 Transmit", "Bool", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Rudder Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Elevator Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct3, "Aileron Position", "Position", SIMCONNECT_DATATYPE.INT32, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            ' Struct4 gets no RegisterDataDefineStruct call below; it is only written, through
            ' SendRotation.
            my_simconnect.AddToDataDefinition(DEFINITIONS.Struct4, "Rotation Velocity Body Z", "radians per second", SIMCONNECT_DATATYPE.FLOAT64, 0.0F, SimConnect.SIMCONNECT_UNUSED)

            'associate a system event (subscribing to the event)
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_SIMSTART, "SimStart")
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_LOCATIONCHANGED, "PositionChanged")
            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_SIM, "Sim") 'detect if player chooses to continue flight in FSX, after a crash

            my_simconnect.SubscribeToSystemEvent(EVENT_ID.EVENT_CRASHRESET, "CrashReset")

            'this associates the structure definition with the number
            my_simconnect.RegisterDataDefineStruct(Of AircraftData)(DEFINITIONS.Struct1)
            my_simconnect.RegisterDataDefineStruct(Of RadioData)(DEFINITIONS.Struct2)
            my_simconnect.RegisterDataDefineStruct(Of FlightControlData)(DEFINITIONS.Struct3)

            ' With PERIOD SECOND and the CHANGED flag, a reply comes at most once a second, and
            ' only when a value in the definition has changed.
            my_simconnect.RequestDataOnSimObject(DATA_REQUESTS.REQUEST_1, DEFINITIONS.Struct1, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_PERIOD.SECOND, SIMCONNECT_DATA_REQUEST_FLAG.CHANGED, 0, 1, 0)
            my_simconnect.RequestDataOnSimObject(DATA_REQUESTS.REQUEST_2, DEFINITIONS.Struct2, SimConnect.SIMCONNECT_OBJECT_ID_USER, SIMCONNECT_PERIOD.SECOND, SIMCONNECT_DATA_REQUEST_FLAG.CHANGED, 0, 1, 0)

            'listen for sim object data, weather observations and system events
            AddHandler my_simconnect.OnRecvSimobjectData, AddressOf simconnect_OnRecvSimobjectData
            AddHandler my_simconnect.OnRecvWeatherObservation, AddressOf simconnect_OnRecvWxObs
            AddHandler my_simconnect.OnRecvSimobjectDataBytype, AddressOf simconnect_OnRecvSimobjectDataType

            AddHandler my_simconnect.OnRecvEvent, AddressOf simconnect_OnReceiveEvent

        Catch ex As COMException
            AddMessage(ex.Message, CategoryType.GeneralCategory, Nothing)
        End Try

    End Sub

    ''' <summary>
    ''' Needs a live session, since my_simconnect is used without a Nothing check. Values are placed
    ''' into the structure by name, so the argument order need not match the field order.
    ''' </summary>
    Public Sub SendFlightControls(ByVal elevatorval As Integer, ByVal aileronval As Integer, ByVal rudderval As Integer)

        'This writes to the simulation the elevator and aileron control surface signals
        'The valid range is -16383 to +16383

        Dim val3 As New FlightControlData
        val3.ElevatorPosition = elevatorval
        val3.AileronPosition = aileronval
        val3.RudderPosition = rudderval
        my_simconnect.SetDataOnSimObject(DEFINITIONS.Struct3, SimConnect.SIMCONNECT_OBJECT_ID_USER, 0, val3)

    End Sub

    ''' <summary>
    ''' Writes the rate through Struct4; like SendFlightControls, it throws if no session exists.
    ''' </summary>
    Public Sub SendRotation(ByVal Rot As Double)
        Dim val4 As New RotationData
        val4.RotationZ = Rot
        my_simconnect.SetDataOnSimObject(DEFINITIONS.Struct4, SimConnect.SIMCONNECT_OBJECT_ID_USER, 0, val4)
    End Sub

    ''' <summary>
    ''' Turns system events into flags that other code polls. SimStart is subscribed but takes no
    ''' action here.
    ''' </summary>
    Private Sub simconnect_OnReceiveEvent(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EVENT)

        'Receive / interpret system events
        Select Case data.uEventID
            Case EVENT_ID.EVENT_SIMSTART
            ' NOTE: sim start event == location changed event when you do a FS slew.
            Case EVENT_ID.EVENT_LOCATIONCHANGED
                ' A slew or position change sets both flags, while a crash reset sets only
                ' ResetFlag.
                LocChangeFlag = True
                ResetFlag = True
            Case EVENT_ID.EVENT_SIM
                ' The Sim event carries 1 in dwData while the sim runs and 0 when it stops.
                If data.dwData = 1 Then
                    'Sim is running
                    SimisRunning = True
                Else
                    'Paused, in menu, in replay
                    SimisRunning = False
                End If
            Case EVENT_ID.EVENT_CRASHRESET
                ResetFlag = True
            Case Else
        End Select

    End Sub

#Region "SimConnect Event Sub Routines"
    Private Sub simconnect_OnRecvOpen(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_OPEN)
        Connected = True
        AddMessage("Connected to FSX", CategoryType.GeneralCategory, Nothing)
    End Sub
    ''' <summary>
    ''' The quit message tears the session down through _Disconnect, which also sets ResetVirtual,
    ''' and Timer1 then retries.
    ''' </summary>
    Private Sub simconnect_OnRecvQuit(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV)
        _Disconnect()
        AddMessage("FSX has exited", CategoryType.GeneralCategory, Nothing)
    End Sub
    ''' <summary>
    ''' Only logs the numeric exception code; the session stays open.
    ''' </summary>
    Private Sub simconnect_OnRecvException(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EXCEPTION)
        AddMessage("Exception received: " & data.dwException, CategoryType.GeneralCategory, Nothing)
    End Sub

#Region "Request and Receive FS Data"

    'Receives the aircraft data requested by object type
    Private Sub simconnect_OnRecvSimobjectDataType(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA_BYTYPE)

        ' Only REQUEST_AIRCRAFT replies are handled; any other request ID falls through the
        ' Select.
        Dim xx As DATA_REQUESTS = CType(data.dwRequestID, DATA_REQUESTS)

        Dim acData As AircraftData
        Select Case xx
            Case DATA_REQUESTS.REQUEST_AIRCRAFT  'received aircraft position report
                ' Replies reporting zero objects are dropped. Both conditions are evaluated, since
                ' And does not short-circuit.
                If data.dwoutof > 0 And fsATCID IsNot Nothing Then
                    ' Entry numbers restart at 1 for each request round, so entry 1 starts a fresh
                    ' list. For example, entries 1, 2 and 3 of 3, with entry 2 on the ground,
                    ' leave LocalAC with two elements.
                    If data.dwentrynumber = 1 Then
                        LocalAC = Nothing
                    End If
                    ' Each by-type reply carries one aircraft; element 0 is unpacked with the
                    ' AircraftData layout, so AircraftData must keep the field order of the Struct1 data
                    ' definition.
                    acData = CType(data.dwData(0), AircraftData)
                    ' Aircraft on the ground are skipped.
                    If acData.simonground = False Then
                        Dim newUbound As Integer
                        ' The array grows by one element for each airborne aircraft; ReDim
                        ' Preserve copies the existing elements each time.
                        If LocalAC Is Nothing Then
                            ReDim LocalAC(0) : newUbound = 0
                        Else
                            ReDim Preserve LocalAC(UBound(LocalAC) + 1) : newUbound = UBound(LocalAC)
                        End If

                        ' Values are stored in their ToString text form.
                        LocalAC(newUbound).Latitude = acData.latitude.ToString
                        LocalAC(newUbound).Longitude = acData.longitude.ToString
                        LocalAC(newUbound).Altitude = acData.altitude.ToString
                        LocalAC(newUbound).ATCID = acData.ATCID.ToString
                        LocalAC(newUbound).Weight = acData.weight.ToString
                    End If
                End If
        End Select
    End Sub

    'Receives the requested user aircraft data
    Private Sub simconnect_OnRecvSimobjectData(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA)

        Dim userData As AircraftData
        Dim comData As RadioData

        ' this structure fits the return from the simobject based data request
        Select Case data.dwRequestID
            ' Both periodic requests share this handler. dwData(0) is cast to the structure
            ' registered for the definition that request used.
            Case DATA_REQUESTS.REQUEST_1
                userData = CType(data.dwData(0), AircraftData)
                ' Each value goes through ToString and is converted back to the field's type.
                ' fstrueheading and fsgroundaltitude are Integer, so fractions are rounded away.
                ' fsgroundaltitude is in meters, while fsaltitude is in feet.
                fslatitude = userData.latitude.ToString
                fslongitude = userData.longitude.ToString
                fstrueheading = userData.trueheading.ToString
                fsgroundaltitude = userData.groundaltitude.ToString
                fsaltitude = userData.altitude.ToString
                fssimonground = userData.simonground
                fsweight = userData.weight.ToString
                fsATCID = userData.ATCID.ToString
            Case DATA_REQUESTS.REQUEST_2
                comData = CType(data.dwData(0), RadioData)
                fscom1frequency = comData.com1frequency.ToString
                fscom2frequency = comData.com2frequency.ToString
                fscomreceiveall = comData.comreceiveall
                fscom1status = comData.com1status
                fscom2status = comData.com2status
                fscom1transmit = comData.com1transmit
                fscom2transmit = comData.com2transmit
        End Select

        ' Stamped for every reply, including request IDs not matched above.
        LastRequestUpdate = Now

    End Sub

    Private Sub simconnect_OnRecvWxObs(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_WEATHER_OBSERVATION)

        Dim xx As DATA_REQUESTS = CType(data.dwRequestID, DATA_REQUESTS)
        Select Case xx
            ' Replies to GetMETAR land here. Setting FSWxObs to a non-Nothing value is what ends
            ' the polling thread's wait.
            Case DATA_REQUESTS.REQUEST_WEATHER
                AddMessage("Wx Observation Received: " & data.szMetar, CategoryType.WeatherDebugCategory, Nothing)
                FSWxObs = data.szMetar
        End Select
    End Sub

#End Region

#End Region

#Region "Connect/Disconnect from FSX"

    ''' <summary>
    ''' Raises the calling thread to the highest priority on every call. When a session object
    ''' already exists, it only reports that, whether or not the session is open. Timer1 calls it
    ''' with quiet set to True.
    ''' </summary>
    Public Sub _Connect(Optional ByVal quiet As Boolean = False)
        System.Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.Highest
        If my_simconnect Is Nothing Then
            Try
                'the constructor is similar to SimConnect_Open in the native API
                my_simconnect = New SimConnect("XEngine Managed Data Request", Nothing, WM_USER_SIMCONNECT, Nothing, 0)
                initDataRequest()
                ' Weather is switched to custom mode as soon as setup finishes, and a confirmation
                ' text is shown in the simulator.
                SetModeCustom()
                SendMessage("ASX is connected!")
            Catch ex As Exception
                If quiet = False Then AddMessage("Unable to connect to FSX", CategoryType.GeneralCategory, Nothing)
            End Try
        Else
            If quiet = False Then AddMessage("FSX already connected", CategoryType.GeneralCategory, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Does nothing when no session exists, so the repeated calls from Receive and the quit handler
    ''' take effect only once.
    ''' </summary>
    Public Sub _Disconnect()

        If my_simconnect IsNot Nothing Then
            Try
                'the dispose method calls SimConnect_Close() in the native API
                my_simconnect.Dispose()
            Catch
                ' A failed Dispose is retried once after 5 seconds, and a second failure is
                ' ignored, so the teardown below runs either way.
                System.Threading.Thread.Sleep(5000)
                Try
                    my_simconnect.Dispose()
                Catch ex3 As Exception
                End Try
            End Try

            my_simconnect = Nothing
            Connected = False
            AddMessage("FSX connection closed", CategoryType.GeneralCategory, Nothing)
            ' ResetVirtual is raised on every teardown, together with Connected going False.
            ResetVirtual = True
        End If

    End Sub

    Sub FSInterface_Form_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Raises the priority of the thread that loads the form.
        System.Threading.Thread.CurrentThread.Priority = Threading.ThreadPriority.Highest

        ' The form only hosts the connection and timer, so it stays hidden and out of the taskbar.
        ' Hidden once Show has finished, as a Hide during Load is undone when the form is shown.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.Hide)) 'hide the form on load
        Me.ShowInTaskbar = False 'and hide from taskbar
        Try
        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "METAR Specific Features"

    Public Sub SendMETAR(ByVal szMETAR As String, Optional ByVal Seconds As Integer = 0)
        'Sends the METAR to the observation layer
        If szMETAR IsNot Nothing And my_simconnect IsNot Nothing Then
            ' Seconds must not be negative, or the UInt32 conversion throws OverflowException.
            my_simconnect.WeatherSetObservation(CType(Seconds, UInt32), CType(szMETAR, String))
        ElseIf my_simconnect Is Nothing Then
            AddMessage("Unable to send METAR String to FS because FS is not connected", CategoryType.GeneralCategory, Nothing)
        Else : AddMessage("No METAR to send - Enter a METAR string to the left before sending", CategoryType.GeneralCategory, Nothing)
        End If

    End Sub

    Public Sub GetMETAR(ByVal ICAO As String)

        Dim WxObs As String = Nothing
        ' Does nothing when ICAO is Nothing or there is no session.
        If ICAO IsNot Nothing And my_simconnect IsNot Nothing Then
            my_simconnect.WeatherRequestObservationAtStation(DATA_REQUESTS.REQUEST_WEATHER, ICAO)
            AddMessage("Requested Weather Observation: " & ICAO, CategoryType.WeatherDebugCategory, Nothing)
            ' Cleared before the watcher starts, so the thread waits for this request's reply
            ' rather than ending on an old one.
            FSWxObs = Nothing
            ' The thread only waits and logs; the reply itself arrives through
            ' simconnect_OnRecvWxObs when Receive runs.
            Dim oThread As New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf LookForMETARUpdateThread))
            oThread.Start() 'start the new thread to the routine
        End If

    End Sub

    ''' <summary>
    ''' Checks FSWxObs every 200 ms. After 25 checks, or 25 × 200 = 5000 ms, it writes a timeout
    ''' text into FSWxObs, which ends the loop on the next check.
    ''' </summary>
    Private Sub LookForMETARUpdateThread()
        Dim iCount As Integer = 0
        Do Until FSWxObs IsNot Nothing
            If iCount >= 25 Then 'too long 5 sec
                FSWxObs = "Timeout waiting for weather observation"
                AddMessage("Timeout waiting for weather observation", CategoryType.WeatherDebugCategory, Nothing)
            End If
            Threading.Thread.Sleep(200)
            iCount += 1
        Loop

    End Sub

#End Region

#Region "Initialize Weather System"

    ''' <summary>
    ''' The weather members use my_simconnect without a Nothing check, so they need a live session.
    ''' </summary>
    Public Sub SetDynamicRate(ByVal dynrate As Integer)
        my_simconnect.WeatherSetDynamicUpdateRate(CType(dynrate, UInt32))
    End Sub

    Public Sub CreateStation(ByVal icaoid As String, ByVal name As String, ByVal lat As Single, ByVal lon As Single, ByVal alt As Single)
        ' Station calls are tagged REQUEST_PS; no handler here reacts to that ID.
        my_simconnect.WeatherCreateStation(DATA_REQUESTS.REQUEST_PS, icaoid, name, lat, lon, alt)
    End Sub

    Public Sub DeleteStation(ByVal icaoid As String)
        my_simconnect.WeatherRemoveStation(DATA_REQUESTS.REQUEST_PS, icaoid)
    End Sub

    ''' <summary>
    ''' Custom mode is set both before and after the rate change. Stations are then sent one by one,
    ''' 200 ms apart, so a list of n stations blocks the caller for about n × 200 ms.
    ''' </summary>
    Public Sub ClearWx(ByVal StationList() As String, ByVal dynrate As Integer)
        my_simconnect.WeatherSetModeCustom()
        my_simconnect.WeatherSetDynamicUpdateRate(CType(dynrate, UInt32))
        my_simconnect.WeatherSetModeCustom()

        If StationList IsNot Nothing Then
            Dim szMETAR As String = Nothing
            Dim iCount As Long
            For iCount = 0 To UBound(StationList)
                ' A leading $ is replaced by 9, and a three-character result gets Z appended. For
                ' example, $AB becomes 9AB and then 9ABZ, and ABC becomes ABCZ.
                If StationList(iCount).StartsWith("$") Then
                    szMETAR = "9" & StationList(iCount).Substring(1)
                Else : szMETAR = StationList(iCount)
                End If

                If szMETAR.Length = 3 Then szMETAR &= "Z"
                ' Every station gets the same fixed observation text after its ID, applied with
                ' zero seconds.
                my_simconnect.WeatherSetObservation(CType(0, UInt32), CType(szMETAR & " 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013", String))
                Threading.Thread.Sleep(200) 'short delay between station commands
            Next
        End If
        AddMessage("FS weather initialized and cleared...", CategoryType.GeneralCategory, Nothing)

    End Sub

    Public Sub SetModeCustom()
        my_simconnect.WeatherSetModeCustom()
    End Sub

#End Region

#Region "Multi-virtual Aircraft Messaging"

    ''' <summary>
    ''' Asks for every aircraft within a 5000-meter radius, using the Struct1 layout. Replies arrive
    ''' one aircraft each in simconnect_OnRecvSimobjectDataType, which rebuilds LocalAC.
    ''' </summary>
    Public Sub Request_LocalAC()
        'Requests aircraft command structures near player (for FAW monitoring)
        my_simconnect.RequestDataOnSimObjectType(DATA_REQUESTS.REQUEST_AIRCRAFT, DEFINITIONS.Struct1, CType(5000, UInt32), SIMCONNECT_SIMOBJECT_TYPE.AIRCRAFT)

    End Sub

    Public Sub Re_Request()
    End Sub

#End Region

#Region "Timer for Reconnecting"
    ''' <summary>
    ''' Ticks 1 to 100 only count. The 101st tick resets conctr and, if Connected is False, tries a
    ''' quiet reconnect; exceptions from that attempt are ignored.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If conctr >= 100 Then
            conctr = 0
            'check for reconnect
            Try
                If Connected = False Then _Connect(True)
            Catch ex As Exception
            End Try
        Else : conctr += 1
        End If
    End Sub

#End Region

#Region "Send in-sim command"

    ''' <summary>
    ''' Shows the text scrolling in white for 60 seconds. It needs a live session, and _Connect
    ''' calls it right after setup.
    ''' </summary>
    Public Sub SendMessage(ByVal messagestr As String)

        my_simconnect.Text(SIMCONNECT_TEXT_TYPE.SCROLL_WHITE, 60, EVENT_ID.EVENT_TEXT, messagestr)

    End Sub

#End Region

End Class
