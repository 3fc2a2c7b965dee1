Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml.Linq

''' <summary>
''' The user's flight plan: typed in Main_UI or imported from the simulator's .pln file.
''' </summary>
Public Class FlightPlan

    Public Enum WPRouteTypes
        Departure
        Destination
        Alternate
        Enroute
    End Enum

    Public Structure GenericStruct
        Dim AirportICAO As String
        Dim AirportDecimalLat As Single
        Dim AirportDecimalLon As Single
        Dim AirportName As String
    End Structure

    Public Structure Waypoint
        Dim ICAO As String
        Dim DecLat As Single
        Dim DecLon As Single
        Dim wpRouteType As WPRouteTypes
        Dim wpType As WorldData.Station.StationTypes
    End Structure

    Public Structure FPStruct
        Dim Departure As GenericStruct
        Dim Destination As GenericStruct
        Dim Alternate As GenericStruct
        Dim Waypoints() As Waypoint
        ''' <summary>Knots.</summary>
        Dim FPSpd As Integer
        ''' <summary>Cruising altitude, feet.</summary>
        Dim FPAlt As Integer
    End Structure

    ''' <summary>
    ''' Shared current plan; Main_UI's Process stores into it even when its departure or destination
    ''' checks then keep the form open.
    ''' </summary>
    Public Shared FlightPlanData As FPStruct

    ''' <summary>
    ''' Reads the simulator's .pln XML: departure and destination (ID, name, position), the cruising
    ''' altitude and every ATC waypoint, the first and last as departure and destination.
    ''' </summary>
    Public Shared Function importFlightPlan(ByVal path As String) As FPStruct
        ' The plan sits under the root's "FlightPlan.FlightPlan" child; if that child is missing,
        ' plan is Nothing and the next Element call throws.
        Dim plan = XDocument.Load(path).Root.Element("FlightPlan.FlightPlan")
        Dim result As New FPStruct
        result.Departure = Airport(plan, "Departure")
        result.Destination = Airport(plan, "Destination")
        ' Val reads only the leading number, so "11000.000" gives 11000.
        result.FPAlt = CInt(Val(CStr(plan.Element("CruisingAlt"))))
        Dim points = plan.Elements("ATCWaypoint").ToArray
        Dim waypoints As New List(Of Waypoint)
        For i As Integer = 0 To points.Length - 1
            Dim position = Position_Of(CStr(points(i).Element("WorldPosition")))
            Dim kind As WorldData.Station.StationTypes
            ' The waypoint type is matched case-insensitively against StationTypes names, so "vor"
            ' gives VOR; any name that doesn't parse falls back to Unknown.
            If Not [Enum].TryParse(CStr(points(i).Element("ATCWaypointType")), True, kind) Then kind = WorldData.Station.StationTypes.Unknown
            ' The route type comes from the position in the list: with three points it is
            ' Departure, Enroute, Destination; a single point counts as Departure.
            waypoints.Add(New Waypoint With {.ICAO = CStr(points(i).Attribute("id")), .DecLat = position(0), .DecLon = position(1), .wpType = kind,
                                             .wpRouteType = If(i = 0, WPRouteTypes.Departure, If(i = points.Length - 1, WPRouteTypes.Destination, WPRouteTypes.Enroute))})
        Next
        result.Waypoints = waypoints.ToArray
        Return result
    End Function

    ''' <summary>
    ''' Element names are built from the prefix, so "Departure" reads DepartureLLA, DepartureID and
    ''' DepartureName; missing elements leave Nothing strings and a 0,0 position.
    ''' </summary>
    Private Shared Function Airport(ByVal plan As XElement, ByVal which As String) As GenericStruct
        Dim position = Position_Of(CStr(plan.Element(which & "LLA")))
        Return New GenericStruct With {.AirportICAO = CStr(plan.Element(which & "ID")), .AirportName = CStr(plan.Element(which & "Name")),
                                       .AirportDecimalLat = position(0), .AirportDecimalLon = position(1)}
    End Function

    ''' <summary>Latitude and longitude of a position written like N47° 26' 59.99",W122° 18' 29.99",+000433.00.</summary>
    Private Shared Function Position_Of(ByVal lla As String) As Single()
        ' Index 0 is latitude and index 1 longitude; both stay 0 when the text is missing or
        ' doesn't match.
        Dim result(1) As Single
        If lla Is Nothing Then Return result
        ' Each match captures the hemisphere letter, degrees, minutes and seconds. The altitude
        ' part has no letter, so it never matches.
        Dim parts = Regex.Matches(lla, "([NSEW])\s*(\d+)\D+(\d+)\D+([\d.]+)")
        ' Only the first two matches are used, taken in order as latitude and then longitude.
        For i As Integer = 0 To Math.Min(parts.Count, 2) - 1
            Dim p = parts(i).Groups
            ' Seconds are parsed with the invariant culture because of their decimal point. For
            ' example, N47° 26' 59.99" gives 47 + 26/60 + 59.99/3600 ≈ 47.45, and W122° 18' 29.99"
            ' gives about -122.308.
            Dim value = CDbl(p(2).Value) + CDbl(p(3).Value) / 60 + Double.Parse(p(4).Value, CultureInfo.InvariantCulture) / 3600
            result(i) = CSng(If(p(1).Value = "S" OrElse p(1).Value = "W", -value, value))
        Next
        Return result
    End Function
End Class
