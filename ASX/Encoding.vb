Imports AvMath

''' <summary>
''' Writes weather in the simulator's extended METAR, the shape MainInterface.ClearWx sends:
''' "ICAO 000000Z 00000KT&amp;D305NG 100KM CLR 15/7 Q1013".
''' </summary>
Public Class Encoding

    ''' <summary>
    ''' The report for wx's station: time, surface wind with its 305 m layer (no turbulence, gradual
    ''' shear), visibility in metres, cloud layers with their bases above the station (from the
    ''' station elevation in metres), temperature/dew point and QNH. The options bound what is sent:
    ''' wind and gust at most MaximumSurfaceWindSpeed knots, the visibility within MinimumVisibilitySM
    ''' and MaximumVisibilitySM, and no more than MaximumCloudLayers layers, the lowest.
    ''' </summary>
    Public Shared Function EncodeforFSX(ByVal wx As WorldData.Weather.WeatherType, ByVal elevationM As Integer) As String
        Dim options = ASXEngine.ASXOptions
        Dim maximumWind = CInt(options.Item("MaximumSurfaceWindSpeed"))
        wx.WindSpeedKT = Math.Min(wx.WindSpeedKT, maximumWind)
        wx.WindGustKT = Math.Min(wx.WindGustKT, maximumWind)
        wx.VisibilityM = CInt(Math.Max(Conversion.SMToMeters(CSng(options.Item("MinimumVisibilitySM"))),
                                       Math.Min(Conversion.SMToMeters(CSng(options.Item("MaximumVisibilitySM"))), wx.VisibilityM)))
        If wx.CloudLayers IsNot Nothing Then wx.CloudLayers = wx.CloudLayers.OrderBy(Function(layer) layer.BaseFeetMSL).Take(CInt(options.Item("MaximumCloudLayers"))).ToArray

        Dim parts As New List(Of String)
        parts.Add(wx.ICAOID)
        parts.Add(If(wx.ObservationTime = Nothing, "000000", wx.ObservationTime.ToString("ddHHmm")) & "Z")
        Dim direction = If(wx.WindDirection = 0 AndAlso wx.WindSpeedKT > 0, 360, wx.WindDirection)
        parts.Add(If(wx.WindVariable, "VRB", direction.ToString("000")) & wx.WindSpeedKT.ToString("00") &
                  If(wx.WindGustKT > wx.WindSpeedKT, "G" & wx.WindGustKT.ToString("00"), "") & "KT&D305NG")
        parts.Add(Math.Max(0, Math.Min(9999, wx.VisibilityM)).ToString("0000"))
        If wx.CloudLayers Is Nothing OrElse wx.CloudLayers.Length = 0 Then
            parts.Add("CLR")
        Else
            Dim stationFeet = Conversion.MetersToFeet(elevationM)
            For Each layer In wx.CloudLayers
                parts.Add(layer.Coverage & (Math.Max(0, layer.BaseFeetMSL - stationFeet) \ 100).ToString("000"))
            Next
        End If
        parts.Add(Celsius(wx.TemperatureC) & "/" & Celsius(wx.DewPointC))
        parts.Add("Q" & CInt(wx.PressureMB).ToString("0000"))
        Return String.Join(" ", parts)
    End Function

    Private Shared Function Celsius(ByVal value As Integer) As String
        Return If(value < 0, "M", "") & Math.Abs(value).ToString("00")
    End Function
End Class
