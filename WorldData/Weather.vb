''' <summary>
''' Weather reports and the aircraft around the user's: PointData holds the latest decoded report
''' of each station.
''' </summary>
Public Class Weather

    Public Structure CloudLayer
        ''' <summary>FEW, SCT, BKN, OVC or VV.</summary>
        Dim Coverage As String
        ''' <summary>Above sea level, so that a layer can be placed over any station.</summary>
        Dim BaseFeetMSL As Integer
    End Structure

    Public Structure WeatherType
        Dim ICAOID As String
        Dim Latitude As Single
        Dim Longitude As Single
        Dim ObservationTime As Date
        Dim WindDirection As Integer
        Dim WindVariable As Boolean
        Dim WindSpeedKT As Integer
        Dim WindGustKT As Integer
        Dim VisibilityM As Integer
        Dim CloudLayers() As CloudLayer
        Dim TemperatureC As Integer
        Dim DewPointC As Integer
        Dim PressureMB As Single
    End Structure

    Public Structure LocalACType
        Dim Latitude As Single
        Dim Longitude As Single
        Dim Altitude As Single
        Dim ATCID As String
        Dim Weight As Single
    End Structure

    Public Shared PointData() As WeatherType
End Class
