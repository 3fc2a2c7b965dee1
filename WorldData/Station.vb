Imports System.IO

''' <summary>
''' The station databases every part shares: the simulator's weather stations (StationData), the
''' airport list (AirportData) and the stations closest to the aircraft.
''' </summary>
Public Class Station

    Public Enum StationTypes
        Unknown
        Weather
        RWIS
        Airport
        VOR
        NDB
        Intersection
        User
    End Enum

    Public Structure StationStruct
        Dim ICAOID As String
        Dim Name As String
        Dim Latitude As Single
        Dim Longitude As Single
        Dim ElevationM As Integer
        Dim City As String
        Dim StateorProvice As String
        Dim Country As String
        Dim StationType As StationTypes
        Dim Generated As Boolean
        Dim LastWriteUpdate As Date
    End Structure

    ''' <summary>One station in range: its index in StationData and its distance in nautical miles.</summary>
    Public Structure StationRange
        Dim StationDataIndex As Integer
        Dim DistanceNM As Double
    End Structure

    Public Structure ClosestStationStruct
        ''' <summary>Nearest first; Nothing when no station is in range.</summary>
        Dim WithinRange() As StationRange
    End Structure

    Public Shared StationData() As StationStruct
    Public Shared LastUpdate As Date
    Public Shared AirportData() As StationStruct
    ''' <summary>The folder holding Airports.dat, ending in a separator.</summary>
    Public Shared airportdatafolder As String
    Public Shared ClosestStations As ClosestStationStruct

    ''' <summary>
    ''' The station with that ID, from StationData and, when includeAirports is set, from
    ''' AirportData after it; an empty structure when there is none.
    ''' </summary>
    Public Shared Function StationLookup(ByVal icao As String, Optional ByVal includeAirports As Boolean = False) As StationStruct
        Dim found As Integer = IndexOf(StationData, icao)
        If found >= 0 Then Return StationData(found)
        If includeAirports Then
            found = IndexOf(AirportData, icao)
            If found >= 0 Then Return AirportData(found)
        End If
        Return New StationStruct
    End Function

    ''' <summary>
    ''' Adds a station with a new ID to StationData, or updates the one with the same ID: 1 when
    ''' added, 2 when updated, 0 when the station has no ID.
    ''' </summary>
    Public Shared Function AddOrUpdateStation(ByVal s As StationStruct) As Integer
        If String.IsNullOrEmpty(s.ICAOID) Then Return 0
        Dim found As Integer = IndexOf(StationData, s.ICAOID)
        If found >= 0 Then
            StationData(found) = s
            Return 2
        End If
        If StationData Is Nothing Then ReDim StationData(0) Else ReDim Preserve StationData(StationData.Length)
        StationData(UBound(StationData)) = s
        Return 1
    End Function

    Private Shared Function IndexOf(ByVal list() As StationStruct, ByVal icao As String) As Integer
        If list Is Nothing OrElse icao Is Nothing Then Return -1
        For i As Integer = 0 To UBound(list)
            If String.Equals(list(i).ICAOID, icao, StringComparison.OrdinalIgnoreCase) Then Return i
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Loads AirportData from Airports.dat in airportdatafolder: "ICAO::latitude::longitude::
    ''' elevation::name" lines; lines starting with "//" and lines without all five fields are
    ''' skipped.
    ''' </summary>
    Public Shared Sub Populate_Airport_Data()
        Dim airports As New List(Of StationStruct)
        For Each line In File.ReadAllLines(airportdatafolder & "Airports.dat")
            Dim fields = line.Split(New String() {"::"}, 5, StringSplitOptions.None)
            If line.StartsWith("//") OrElse fields.Length < 5 Then Continue For
            airports.Add(New StationStruct With {.ICAOID = fields(0).Trim, .Latitude = CSng(Val(fields(1))), .Longitude = CSng(Val(fields(2))),
                                                 .ElevationM = CInt(Val(fields(3))), .Name = fields(4), .City = "", .StateorProvice = "", .Country = "",
                                                 .StationType = StationTypes.Airport})
        Next
        AirportData = airports.ToArray
    End Sub

    ''' <summary>
    ''' The stations of StationData whose great-circle distance from the point is within range
    ''' nautical miles, nearest first. range2, the outer ring the callers pass, is not used.
    ''' </summary>
    Public Shared Function ScanClosestStations(ByVal lat As Single, ByVal lon As Single, ByVal range As Integer, ByVal range2 As Integer) As ClosestStationStruct
        Dim result As New ClosestStationStruct
        If StationData Is Nothing Then Return result
        Dim inRange As New List(Of StationRange)
        For i As Integer = 0 To UBound(StationData)
            Dim d = DistanceNM(lat, lon, StationData(i).Latitude, StationData(i).Longitude)
            If d <= range Then inRange.Add(New StationRange With {.StationDataIndex = i, .DistanceNM = d})
        Next
        If inRange.Count > 0 Then result.WithinRange = inRange.OrderBy(Function(r) r.DistanceNM).ToArray
        Return result
    End Function

    ''' <summary>Great-circle distance in nautical miles (haversine, earth radius 3440.065 nm).</summary>
    Public Shared Function DistanceNM(ByVal lat1 As Double, ByVal lon1 As Double, ByVal lat2 As Double, ByVal lon2 As Double) As Double
        Dim toRad As Double = Math.PI / 180
        Dim dLat = (lat2 - lat1) * toRad, dLon = (lon2 - lon1) * toRad
        Dim a = Math.Sin(dLat / 2) ^ 2 + Math.Cos(lat1 * toRad) * Math.Cos(lat2 * toRad) * Math.Sin(dLon / 2) ^ 2
        Return 2 * 3440.065 * Math.Asin(Math.Min(1, Math.Sqrt(a)))
    End Function
End Class
