' STAND-IN for the simulator's SimConnect client library and the simulator behind it, which are
' not part of this code and can't be had here. Written from FSInterface's calls: it keeps one
' user aircraft, hands out the data requested on it, answers weather requests with what it was
' sent, and writes everything it is sent to a log.
' Settings (environment variables): SIMCONNECT_STUB_AIRCRAFT = "latitude,longitude[,altitude ft
' [,heading]]" places the aircraft; SIMCONNECT_STUB_LOG is the log's path.
Imports System.IO
Imports System.Reflection

Public Class SimConnect
    Implements IDisposable

    Public Const SIMCONNECT_UNUSED As UInteger = &HFFFFFFFFUI
    Public Const SIMCONNECT_OBJECT_ID_USER As UInteger = 0

    Public Event OnRecvOpen(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_OPEN)
    Public Event OnRecvQuit(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV)
    Public Event OnRecvException(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EXCEPTION)
    Public Event OnRecvEvent(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_EVENT)
    Public Event OnRecvSimobjectData(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA)
    Public Event OnRecvSimobjectDataBytype(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_SIMOBJECT_DATA_BYTYPE)
    Public Event OnRecvWeatherObservation(ByVal sender As SimConnect, ByVal data As SIMCONNECT_RECV_WEATHER_OBSERVATION)

    Private Class DataRequest
        Public RequestID, DefineID As UInteger
        Public Flag As SIMCONNECT_DATA_REQUEST_FLAG
        Public Once As Boolean
        Public LastSent As String
    End Class

    Private ReadOnly mLock As New Object
    Private ReadOnly mPending As New Queue(Of Action)
    Private ReadOnly mDefinitions As New Dictionary(Of UInteger, List(Of String))
    Private ReadOnly mStructs As New Dictionary(Of UInteger, Type)
    Private ReadOnly mRequests As New List(Of DataRequest)
    Private ReadOnly mEvents As New Dictionary(Of String, UInteger)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mAircraft As New Dictionary(Of String, Object)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mObservations As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mStations As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
    Private ReadOnly mLogPath As String
    Private mClosed As Boolean

    ''' <summary>
    ''' Always connects and ignores the window, event-handle and config arguments, whereas the
    ''' managed library's constructor throws when no simulator can be reached.
    ''' </summary>
    Public Sub New(ByVal szName As String, ByVal hWnd As IntPtr, ByVal UserEventWin32 As UInteger, ByVal hEventHandle As Threading.WaitHandle, ByVal ConfigIndex As UInteger)
        mLogPath = If(Environment.GetEnvironmentVariable("SIMCONNECT_STUB_LOG"), Path.Combine(Path.GetTempPath(), "simconnect-stub.log"))
        Dim place = If(Environment.GetEnvironmentVariable("SIMCONNECT_STUB_AIRCRAFT"), "47.4490,-122.3093,433,0").Split(","c)
        Dim number = Function(i As Integer, fallback As Double) If(place.Length > i, Double.Parse(place(i), Globalization.CultureInfo.InvariantCulture), fallback)
        mAircraft("Plane Latitude") = number(0, 47.449)
        mAircraft("Plane Longitude") = number(1, -122.3093)
        mAircraft("Plane Altitude") = number(2, 433)
        mAircraft("Plane Heading Degrees True") = number(3, 0)
        mAircraft("Ground Altitude") = 131.0
        mAircraft("Sim on Ground") = 0
        mAircraft("Total Weight") = 2400.0
        mAircraft("Airspeed True") = 110.0
        mAircraft("Velocity Body Z") = 0.0
        mAircraft("ATC ID") = "N172SP"
        mAircraft("Com1 Active Frequency") = 118.3
        mAircraft("Com2 Active Frequency") = 121.5
        mAircraft("Com Receive All") = 0
        mAircraft("Com1 Status") = 0
        mAircraft("Com2 Status") = 0
        mAircraft("Com1 Transmit") = 1
        mAircraft("Com2 Transmit") = 0
        Log("OPEN " & szName)
        Post(Sub() RaiseEvent OnRecvOpen(Me, New SIMCONNECT_RECV_OPEN With {.szApplicationName = szName}))
    End Sub

    Private Sub Post(ByVal message As Action)
        SyncLock mLock
            mPending.Enqueue(message)
        End SyncLock
    End Sub

    Private Sub Log(ByVal line As String)
        SyncLock mLock
            File.AppendAllText(mLogPath, DateTime.UtcNow.ToString("HH:mm:ss") & " " & line & Environment.NewLine)
        End SyncLock
    End Sub

    Private Sub CheckOpen()
        If mClosed Then Throw New ObjectDisposedException("SimConnect", "The connection is closed")
    End Sub

    ''' <summary>The aircraft's value of a datum; the zulu date and time come from the clock.</summary>
    Private Function Datum(ByVal name As String) As Object
        Dim now = DateTime.UtcNow
        Select Case name.ToLowerInvariant
            Case "zulu day of month" : Return now.Day
            Case "zulu month of year" : Return now.Month
            Case "zulu year" : Return now.Year
            Case "zulu time" : Return CInt(now.TimeOfDay.TotalSeconds)
        End Select
        Dim value As Object = Nothing
        mAircraft.TryGetValue(name, value)
        Return If(value, 0)
    End Function

    ''' <summary>The registered structure of a definition, filled field by field in definition order.</summary>
    Private Function Build(ByVal defineID As UInteger) As Object
        Dim structType = mStructs(defineID)
        ' Held as ValueType: Visual Basic copies a boxed structure passed as Object, and the fields
        ' would be set on the copy.
        Dim filled As ValueType = CType(Activator.CreateInstance(structType), ValueType)
        Dim names = mDefinitions(defineID)
        Dim fields = Fields_Of(structType)
        For i As Integer = 0 To Math.Min(names.Count, fields.Length) - 1
            Dim value = Datum(names(i))
            If fields(i).FieldType Is GetType(String) Then
                fields(i).SetValue(filled, value.ToString)
            Else
                fields(i).SetValue(filled, Convert.ChangeType(value, fields(i).FieldType, Globalization.CultureInfo.InvariantCulture))
            End If
        Next
        Return filled
    End Function

    Private Shared Function Fields_Of(ByVal structType As Type) As FieldInfo()
        Return structType.GetFields(BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic).OrderBy(Function(f) f.MetadataToken).ToArray
    End Function

    Private Shared Function Describe(ByVal filled As Object) As String
        Return String.Join(";", Fields_Of(filled.GetType).Select(Function(f) f.Name & "=" & Convert.ToString(f.GetValue(filled), Globalization.CultureInfo.InvariantCulture)))
    End Function

    ''' <summary>
    ''' Raises what is waiting (the open, events, replies), then the data of each request on the
    ''' user aircraft: with the CHANGED flag only when some value differs from the last frame sent.
    ''' </summary>
    Public Sub ReceiveMessage()
        CheckOpen()
        Dim waiting As Action()
        SyncLock mLock
            waiting = mPending.ToArray
            mPending.Clear()
        End SyncLock
        For Each message In waiting
            message()
        Next
        For Each request In mRequests.ToArray
            If request.Once AndAlso request.LastSent IsNot Nothing Then Continue For
            Dim filled = Build(request.DefineID)
            Dim text = Describe(filled)
            If request.Flag.HasFlag(SIMCONNECT_DATA_REQUEST_FLAG.CHANGED) AndAlso text = request.LastSent Then Continue For
            request.LastSent = text
            RaiseEvent OnRecvSimobjectData(Me, New SIMCONNECT_RECV_SIMOBJECT_DATA With {.dwRequestID = request.RequestID, .dwDefineID = request.DefineID,
                                           .dwObjectID = SIMCONNECT_OBJECT_ID_USER, .dwentrynumber = 1, .dwoutof = 1, .dwData = {filled}})
        Next
    End Sub

    ''' <summary>
    ''' Only the datum name is kept: units, datatype, epsilon and DatumID are ignored, so values are
    ''' never converted into the requested units as the library does.
    ''' </summary>
    Public Sub AddToDataDefinition(ByVal DefineID As [Enum], ByVal DatumName As String, ByVal UnitsName As String, ByVal DatumType As SIMCONNECT_DATATYPE, ByVal fEpsilon As Single, ByVal DatumID As UInteger)
        CheckOpen()
        Dim id = Convert.ToUInt32(DefineID)
        If Not mDefinitions.ContainsKey(id) Then mDefinitions(id) = New List(Of String)
        mDefinitions(id).Add(DatumName)
    End Sub

    Public Sub RegisterDataDefineStruct(Of T)(ByVal dwID As [Enum])
        mStructs(Convert.ToUInt32(dwID)) = GetType(T)
    End Sub

    Public Sub SubscribeToSystemEvent(ByVal EventID As [Enum], ByVal SystemEventName As String)
        CheckOpen()
        Dim id = Convert.ToUInt32(EventID)
        mEvents(SystemEventName) = id
        ' The simulator is running: subscribers to "Sim" hear so at once.
        If SystemEventName = "Sim" Then Post(Sub() RaiseEvent OnRecvEvent(Me, New SIMCONNECT_RECV_EVENT With {.uEventID = id, .dwData = 1}))
    End Sub

    ''' <summary>
    ''' ObjectID, origin, interval and limit are ignored. Every period other than ONCE, NEVER
    ''' included, sends on each ReceiveMessage call, whereas the library paces replies by period and
    ''' sends nothing for NEVER.
    ''' </summary>
    Public Sub RequestDataOnSimObject(ByVal RequestID As [Enum], ByVal DefineID As [Enum], ByVal ObjectID As UInteger, ByVal Period As SIMCONNECT_PERIOD, ByVal Flags As SIMCONNECT_DATA_REQUEST_FLAG, ByVal origin As UInteger, ByVal interval As UInteger, ByVal limit As UInteger)
        CheckOpen()
        mRequests.Add(New DataRequest With {.RequestID = Convert.ToUInt32(RequestID), .DefineID = Convert.ToUInt32(DefineID), .Flag = Flags, .Once = Period = SIMCONNECT_PERIOD.ONCE})
    End Sub

    ''' <summary>
    ''' Radius and object type are ignored: the single reply always carries the user aircraft,
    ''' whereas the library returns every matching object in range.
    ''' </summary>
    Public Sub RequestDataOnSimObjectType(ByVal RequestID As [Enum], ByVal DefineID As [Enum], ByVal dwRadiusMeters As UInteger, ByVal type As SIMCONNECT_SIMOBJECT_TYPE)
        CheckOpen()
        Dim request = Convert.ToUInt32(RequestID), define = Convert.ToUInt32(DefineID)
        ' The only aircraft the stand-in holds is the user's.
        Post(Sub() RaiseEvent OnRecvSimobjectDataBytype(Me, New SIMCONNECT_RECV_SIMOBJECT_DATA_BYTYPE With {.dwRequestID = request, .dwDefineID = define,
                                                         .dwObjectID = SIMCONNECT_OBJECT_ID_USER, .dwentrynumber = 1, .dwoutof = 1, .dwData = {Build(define)}}))
    End Sub

    ''' <summary>
    ''' ObjectID and Flags are ignored; the values land on the stub's one aircraft whatever object
    ''' is named.
    ''' </summary>
    Public Sub SetDataOnSimObject(ByVal DefineID As [Enum], ByVal ObjectID As UInteger, ByVal Flags As SIMCONNECT_DATA_SET_FLAG, ByVal pDataSet As Object)
        CheckOpen()
        Dim names = mDefinitions(Convert.ToUInt32(DefineID))
        Dim fields = Fields_Of(pDataSet.GetType)
        For i As Integer = 0 To Math.Min(names.Count, fields.Length) - 1
            mAircraft(names(i)) = fields(i).GetValue(pDataSet)
        Next
        Log("SETDATA " & Describe(pDataSet))
    End Sub

    ''' <summary>
    ''' Only records and logs the report for later requests, whereas the library changes the
    ''' simulator's weather.
    ''' </summary>
    Public Sub WeatherSetObservation(ByVal Seconds As UInteger, ByVal szMETAR As String)
        CheckOpen()
        Dim station = szMETAR.Split(" "c)(0)
        mObservations(station) = szMETAR
        Log("OBSERVATION " & szMETAR)
    End Sub

    Public Sub WeatherRequestObservationAtStation(ByVal RequestID As [Enum], ByVal szICAO As String)
        CheckOpen()
        Dim request = Convert.ToUInt32(RequestID)
        Dim metar As String = Nothing
        If mObservations.TryGetValue(szICAO, metar) Then
            Post(Sub() RaiseEvent OnRecvWeatherObservation(Me, New SIMCONNECT_RECV_WEATHER_OBSERVATION With {.dwRequestID = request, .szMetar = metar}))
        Else
            ' No observation was ever set for that station.
            Post(Sub() RaiseEvent OnRecvException(Me, New SIMCONNECT_RECV_EXCEPTION With {.dwException = 1}))
        End If
    End Sub

    Public Sub WeatherCreateStation(ByVal RequestID As [Enum], ByVal szICAO As String, ByVal szName As String, ByVal lat As Single, ByVal lon As Single, ByVal alt As Single)
        CheckOpen()
        mStations.Add(szICAO)
        Log(String.Format(Globalization.CultureInfo.InvariantCulture, "CREATESTATION {0} {1} {2} {3} {4}", szICAO, lat, lon, alt, szName))
    End Sub

    Public Sub WeatherRemoveStation(ByVal RequestID As [Enum], ByVal szICAO As String)
        CheckOpen()
        mStations.Remove(szICAO)
        Log("REMOVESTATION " & szICAO)
    End Sub

    Public Sub WeatherSetDynamicUpdateRate(ByVal dwRate As UInteger)
        CheckOpen()
        Log("DYNAMICRATE " & dwRate)
    End Sub

    Public Sub WeatherSetModeCustom()
        CheckOpen()
        Log("MODE CUSTOM")
    End Sub

    Public Sub WeatherSetModeGlobal()
        CheckOpen()
        Log("MODE GLOBAL")
    End Sub

    Public Sub WeatherSetModeServer(ByVal dwPort As UInteger, ByVal dwSeconds As UInteger)
        CheckOpen()
        Log("MODE SERVER " & dwPort & " " & dwSeconds)
    End Sub

    ''' <summary>
    ''' Only writes the text to the log; nothing is shown on screen as the simulator would show it.
    ''' </summary>
    Public Sub Text(ByVal type As SIMCONNECT_TEXT_TYPE, ByVal fTimeSeconds As Single, ByVal EventID As [Enum], ByVal pDataSet As Object)
        CheckOpen()
        Log("TEXT " & Convert.ToString(pDataSet))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If mClosed Then Return
        mClosed = True
        Log("CLOSE")
    End Sub
End Class
