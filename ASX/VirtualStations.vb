''' <summary>
''' Stations generated to fill gaps in the local range; SendStation keeps a station starting with
''' "2" that is listed here.
''' </summary>
Public Class VirtualStations
    Public Shared LocalRangeGapList() As WorldData.Station.StationStruct
End Class
