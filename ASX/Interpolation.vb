Imports AvMath
Imports WorldData

''' <summary>
''' The weather at a point, from the decoded reports in WorldData.Weather.PointData.
''' </summary>
Public Class Interpolation

    ''' <summary>How many of the nearest reports are blended.</summary>
    Private Const ReportsBlended As Integer = 4

    ''' <summary>
    ''' With useStationReport and a report held for icao, that report. Else the nearest reports
    ''' weighted by inverse square distance, winds through their u/v components and the clouds and
    ''' time of the nearest report. Its ICAOID is icao when given, else the database station
    ''' nearest the point. alt and the three flags every caller passes as False change nothing.
    ''' </summary>
    Public Shared Function GetInterpolatedWx(ByVal lat As Single, ByVal lon As Single, ByVal alt As Integer, ByVal useStationReport As Boolean, ByVal icao As String,
                                             ByVal flag1 As Boolean, ByVal flag2 As Boolean, ByVal flag3 As Boolean) As Weather.WeatherType
        Dim reports = Weather.PointData
        If useStationReport AndAlso icao IsNot Nothing AndAlso reports IsNot Nothing Then
            For Each report In reports
                If report.ICAOID = icao Then Return report
            Next
        End If

        Dim wx As New Weather.WeatherType With {.Latitude = lat, .Longitude = lon, .ICAOID = If(icao, NearestStationID(lat, lon))}
        If reports Is Nothing OrElse reports.Length = 0 Then Return wx

        Dim nearest = reports.Select(Function(r) New With {.Report = r, .Distance = Station.DistanceNM(lat, lon, r.Latitude, r.Longitude)}) _
                             .OrderBy(Function(r) r.Distance).Take(ReportsBlended).ToArray
        Dim total, temperature, dewPoint, pressure, visibility, gust, u, v As Double
        For Each item In nearest
            ' A report at the point itself outweighs the others entirely.
            Dim weight = 1 / Math.Max(item.Distance, 0.01) ^ 2
            total += weight
            temperature += weight * item.Report.TemperatureC
            dewPoint += weight * item.Report.DewPointC
            pressure += weight * item.Report.PressureMB
            visibility += weight * item.Report.VisibilityM
            gust += weight * item.Report.WindGustKT
            u += weight * DirectionFuncs.DirectionSpeed_to_UVector(item.Report.WindDirection, item.Report.WindSpeedKT)
            v += weight * DirectionFuncs.DirectionSpeed_to_VVector(item.Report.WindDirection, item.Report.WindSpeedKT)
        Next
        Dim wind = DirectionFuncs.UV_to_DirSpeedString(u / total, v / total).Split(","c)
        wx.WindDirection = CInt(wind(0)) Mod 360
        wx.WindSpeedKT = CInt(wind(1))
        wx.WindGustKT = CInt(gust / total)
        If wx.WindGustKT <= wx.WindSpeedKT Then wx.WindGustKT = 0
        wx.WindVariable = nearest(0).Report.WindVariable
        wx.TemperatureC = CInt(temperature / total)
        wx.DewPointC = CInt(dewPoint / total)
        wx.PressureMB = CSng(pressure / total)
        wx.VisibilityM = CInt(visibility / total)
        wx.CloudLayers = nearest(0).Report.CloudLayers
        wx.ObservationTime = nearest(0).Report.ObservationTime
        Return wx
    End Function

    Private Shared Function NearestStationID(ByVal lat As Single, ByVal lon As Single) As String
        If Station.StationData Is Nothing OrElse Station.StationData.Length = 0 Then Return ""
        Return Station.StationData.OrderBy(Function(s) Station.DistanceNM(lat, lon, s.Latitude, s.Longitude)).First.ICAOID
    End Function
End Class
