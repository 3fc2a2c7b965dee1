Imports System.Text.RegularExpressions
Imports AvMath
Imports Utility
Imports WorldData

''' <summary>
''' Fetches the weather reports, decodes them into WorldData.Weather.PointData and sends the weather
''' around the aircraft.
''' </summary>
Public Class Synthesis

    ''' <summary>
    ''' With download set, fetches the reports at the WeatherURL option and decodes every METAR line
    ''' of a known station into PointData; then, with the options as they stand, queues the dynamic
    ''' rate and sends the stations in range.
    ''' </summary>
    Public Shared Sub RefreshWx(ByVal download As Boolean)
        If download Then
            Dim url = ASXEngine.ASXOptions.Item("WeatherURL")
            Dim reports = Internet.DownloadURLToString(url)
            If reports Is Nothing Then
                Logging.AddMessage("Unable to download weather reports from " & url, Logging.CategoryType.WarningCategory)
            Else
                Dim decoded As New List(Of Weather.WeatherType)
                For Each line In reports.Split(New Char() {ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                    Dim wx = DecodeMETAR(line)
                    If wx.ICAOID IsNot Nothing Then decoded.Add(wx)
                Next
                If decoded.Count > 0 Then Weather.PointData = decoded.ToArray
                Logging.AddMessage("Weather reports decoded: " & decoded.Count & " station(s)", Logging.CategoryType.WeatherCategory)
            End If
        End If
        WeatherOutput.SendDynamicRate()
        WeatherOutput.SendLocalRange()
    End Sub

    ''' <summary>
    ''' Decodes one METAR, placed at its station in the database. The ICAOID stays Nothing for a line
    ''' that is no METAR or a station the database doesn't hold. What the report leaves out stays at
    ''' the standard atmosphere: 15/05, Q1013, visibility 9999 m, no clouds, calm.
    ''' </summary>
    Public Shared Function DecodeMETAR(ByVal metar As String) As Weather.WeatherType
        Dim wx As New Weather.WeatherType With {.TemperatureC = 15, .DewPointC = 5, .PressureMB = 1013.25F, .VisibilityM = 9999}
        Dim tokens = metar.Trim.Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries).ToList
        If tokens.Count > 0 AndAlso (tokens(0) = "METAR" OrElse tokens(0) = "SPECI") Then tokens.RemoveAt(0)
        If tokens.Count < 2 OrElse Not Regex.IsMatch(tokens(0), "^[A-Z0-9]{4}$") OrElse Not Regex.IsMatch(tokens(1), "^\d{6}Z$") Then Return New Weather.WeatherType
        Dim station As Station.StationStruct = WorldData.Station.StationLookup(tokens(0))
        If station.ICAOID Is Nothing Then Return New Weather.WeatherType

        Dim elevationFeet = Conversion.MetersToFeet(station.ElevationM)
        Dim clouds As New List(Of Weather.CloudLayer)
        Dim wholeMiles As Integer = 0
        Dim utc = Date.UtcNow
        Dim day = CInt(tokens(1).Substring(0, 2))
        Try
            wx.ObservationTime = New Date(utc.Year, utc.Month, day, CInt(tokens(1).Substring(2, 2)), CInt(tokens(1).Substring(4, 2)), 0)
            If day > utc.Day Then wx.ObservationTime = wx.ObservationTime.AddMonths(-1)
        Catch ex As ArgumentOutOfRangeException
        End Try

        For Each token In tokens.Skip(2)
            ' The observation ends at the remarks or at a trend (what is forecast to follow it).
            If token = "RMK" OrElse token = "TEMPO" OrElse token = "BECMG" OrElse token = "NOSIG" Then Exit For
            Dim m As Match
            m = Regex.Match(token, "^(\d{3}|VRB)(\d{2,3})(?:G(\d{2,3}))?(KT|MPS|KMH)$")
            If m.Success Then
                wx.WindVariable = m.Groups(1).Value = "VRB"
                wx.WindDirection = If(wx.WindVariable, 0, CInt(m.Groups(1).Value))
                wx.WindSpeedKT = InKnots(CInt(m.Groups(2).Value), m.Groups(4).Value)
                If m.Groups(3).Success Then wx.WindGustKT = InKnots(CInt(m.Groups(3).Value), m.Groups(4).Value)
                Continue For
            End If
            If token = "CAVOK" Then
                wx.VisibilityM = 9999
                Continue For
            End If
            m = Regex.Match(token, "^(\d{4})(NDV)?$")
            If m.Success Then
                wx.VisibilityM = CInt(m.Groups(1).Value)
                Continue For
            End If
            If Regex.IsMatch(token, "^\d$") Then
                ' The whole miles of "1 1/2SM".
                wholeMiles = CInt(token)
                Continue For
            End If
            m = Regex.Match(token, "^M?(\d+)?(?:(\d)/(\d+))?SM$")
            If m.Success Then
                Dim miles As Single = wholeMiles + If(m.Groups(1).Success, CInt(m.Groups(1).Value), 0)
                If m.Groups(2).Success Then miles += CSng(CInt(m.Groups(2).Value) / CInt(m.Groups(3).Value))
                wx.VisibilityM = CInt(Math.Min(9999, Conversion.SMToMeters(miles)))
                Continue For
            End If
            m = Regex.Match(token, "^(FEW|SCT|BKN|OVC|VV)(\d{3})")
            If m.Success Then
                clouds.Add(New Weather.CloudLayer With {.Coverage = m.Groups(1).Value, .BaseFeetMSL = CInt(m.Groups(2).Value) * 100 + elevationFeet})
                Continue For
            End If
            m = Regex.Match(token, "^(M)?(\d{2})/(M)?(\d{2})?$")
            If m.Success Then
                wx.TemperatureC = If(m.Groups(1).Success, -1, 1) * CInt(m.Groups(2).Value)
                If m.Groups(4).Success Then wx.DewPointC = If(m.Groups(3).Success, -1, 1) * CInt(m.Groups(4).Value)
                Continue For
            End If
            m = Regex.Match(token, "^([QA])(\d{4})$")
            If m.Success Then
                wx.PressureMB = If(m.Groups(1).Value = "Q", CSng(m.Groups(2).Value), Conversion.InchesToMillibars(CSng(CInt(m.Groups(2).Value) / 100)))
            End If
        Next

        wx.ICAOID = station.ICAOID
        wx.Latitude = station.Latitude
        wx.Longitude = station.Longitude
        wx.CloudLayers = clouds.ToArray
        Return wx
    End Function

    Private Shared Function InKnots(ByVal speed As Integer, ByVal unit As String) As Integer
        Select Case unit
            Case "MPS" : Return Conversion.MPSToKT(speed)
            Case "KMH" : Return Conversion.KMHToKT(speed)
        End Select
        Return speed
    End Function
End Class
