' Pushes interpolated weather from the station table into the flight simulator through FSIO and
' the SCAccess queue. Each station sender takes a station's coordinates from
' WorldData.Station.StationData and gets weather for that point from
' Interpolation.GetInterpolatedWx. Most of them then build the text with Encoding.EncodeforFSX,
' while ClearStation builds a fixed report instead. The text is either sent straight away with
' FSIO.SendMETAR or queued with SCAccess.Add_To_Queue. Every sender needs FSIO connected, and the
' station senders also need WorldData.Weather.PointData to be loaded.
Imports FSInterface
Imports WorldData
Imports XEngine_Module_Interface.GlobalData
Imports XEngine_Module_Interface.SCAccess
Imports Utility


Public Class WeatherOutput

    ''' <summary>
    ''' Sends every station in ClosestStations.WithinRange directly through SendMETAR with zero
    ''' seconds, without going through the SCAccess queue.
    ''' </summary>
    Public Shared Sub SendLocalRange()

        If Not WorldData.Station.ClosestStations.WithinRange Is Nothing And Not FSIO Is Nothing Then

            If FSIO.Connected AndAlso Not WorldData.Weather.PointData Is Nothing Then

                Logging.AddMessage("Sending weather to FSX...", Logging.CategoryType.WeatherCategory, Nothing)

                Dim Wx As WorldData.Weather.WeatherType
                Dim MetarString As String

                For j As Integer = 0 To UBound(WorldData.Station.ClosestStations.WithinRange)

                    'Lookup return
                    Wx = Interpolation.GetInterpolatedWx(WorldData.Station.StationData(WorldData.Station.ClosestStations.WithinRange(j).StationDataIndex).Latitude, WorldData.Station.StationData(WorldData.Station.ClosestStations.WithinRange(j).StationDataIndex).Longitude, 0, False, Nothing, False, False, False)

                    ' Three-character IDs are padded with "Z" before encoding, so "ABC" is sent as
                    ' "ABCZ".
                    If Wx.ICAOID.Length = 3 Then Wx.ICAOID = Wx.ICAOID & "Z"

                    MetarString = ASX.Encoding.EncodeforFSX(Wx, WorldData.Station.StationData(WorldData.Station.ClosestStations.WithinRange(j).StationDataIndex).ElevationM)

                    Call FSIO.SendMETAR(MetarString, 0)


                Next

                ' The count is UBound plus one, so a WithinRange upper bound of 4 logs "Sent 5
                ' stations".
                Logging.AddMessage("Sent " & (UBound(WorldData.Station.ClosestStations.WithinRange) + 1).ToString & " stations", Logging.CategoryType.WeatherCategory, Nothing)

            End If
        End If

    End Sub

    ''' <summary>
    ''' Queues the DynamicRateofChangePercent option for the simulator; SCAccess turns the percent
    ''' into the rate. Nothing is queued while FSIO is not connected.
    ''' </summary>
    Public Shared Sub SendDynamicRate()
        If Not FSIO Is Nothing AndAlso FSIO.Connected Then
            XEngine_Module_Interface.SCAccess.Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.SetDynamicRate, .IntData1 = CInt(ASX.ASXEngine.ASXOptions.Item("DynamicRateofChangePercent"))})
        End If
    End Sub

    ''' <summary>
    ''' Queues one station as a WriteWx item that carries seconds; SendPriority is passed through to
    ''' Add_To_Queue, and SendGlobal replaces the station ID prefix with GLOB.
    ''' </summary>
    Public Shared Sub SendStation(ByVal index As Long, ByVal seconds As Integer, Optional ByVal SendGlobal As Boolean = False, Optional ByVal SendPriority As Boolean = False)

        Dim IsSurface As Boolean = False


        If FSIO.Connected AndAlso Not WorldData.Weather.PointData Is Nothing Then

            Dim skip As Boolean = False

            ' An index above the upper bound of StationData does nothing at all, and
            ' LastWriteUpdate is left unchanged.
            If UBound(WorldData.Station.StationData) >= index Then

                Dim FSXData As String
                Dim Wx As WorldData.Weather.WeatherType

                Wx = Interpolation.GetInterpolatedWx(WorldData.Station.StationData(index).Latitude, WorldData.Station.StationData(index).Longitude, 0, True, WorldData.Station.StationData(index).ICAOID, False, False, False)

                If Wx.ICAOID.StartsWith("$") Then
                    ' The ID is rewritten before encoding so that the encoded text carries it,
                    ' e.g. "$ABC" becomes "9ABC".
                    Wx.ICAOID = "9" & Wx.ICAOID.Substring(1)
                End If

                ' Unlike the other two senders, this method skips three-character IDs instead of
                ' padding them.
                If Wx.ICAOID.Length = 3 Then skip = True

                FSXData = Encoding.EncodeforFSX(Wx, WorldData.Station.StationData(index).ElevationM)

                Try

                    'If we are producing virtual stations, discard ICAOs that start with 2 if there is a virtual station at the same location 
                    'except if they are at the same location as a major airspace boundary
                    If Wx.ICAOID.StartsWith("2") And IsSurface Then
                        skip = True

                        ' A "2" station listed in LocalRangeGapList is sent anyway, so the first
                        ' match is enough to stop the search.
                        If Not ASX.VirtualStations.LocalRangeGapList Is Nothing Then
                            For LRIdx As Integer = 0 To UBound(ASX.VirtualStations.LocalRangeGapList)
                                If ASX.VirtualStations.LocalRangeGapList(LRIdx).ICAOID = Wx.ICAOID Then
                                    skip = False
                                    Exit For
                                End If
                            Next
                        End If


                    End If


                    'EXPERIMENTAL
                    'Don't send virtual ICAO stations if the option
                    If ASX.ASXEngine.ASXOptions.Item("CreateVirtualStations") = False Then
                        'skip these stations
                        If Wx.ICAOID.StartsWith("2") Or Wx.ICAOID.StartsWith("$") Or Wx.ICAOID.StartsWith("4") Or Wx.ICAOID.StartsWith("5") Or Wx.ICAOID.StartsWith("9") Or WorldData.Station.StationData(index).StationType = WorldData.Station.StationTypes.RWIS Then
                            skip = True
                        End If
                    End If

                    If skip = False Then

                        If SendGlobal Then
                            ' Substring(4) keeps everything from the fifth character on, so the
                            ' first four characters become GLOB, e.g. "ABCD 1200Z..." becomes
                            ' "GLOB 1200Z...". Text shorter than four characters throws and lands
                            ' in the Catch.
                            FSXData = "GLOB" & FSXData.Substring(4)
                        End If
                        XEngine_Module_Interface.SCAccess.Add_To_Queue(New SCQueueStruct With {.QType = Qtypes.WriteWx, .StringData1 = FSXData, .IntData1 = seconds}, SendPriority)

                    End If
                Catch ex As Exception

                    Logging.AddMessage("Simconnect Error - Cannot send data: " & ex.Message, Logging.CategoryType.ErrorCategory, Nothing)

                    ' Any failure while queuing disconnects FSIO and sets ResetWriteFlag, and Exit
                    ' Sub leaves LastWriteUpdate unstamped.
                    FSIO._Disconnect()
                    ASX.ASXEngine.ResetWriteFlag = True

                    Exit Sub
                End Try

                ' The timestamp is set even when skip is True, so stations that were filtered out
                ' still count as written.
                WorldData.Station.StationData(index).LastWriteUpdate = Now
            End If
        End If


    End Sub

    ''' <summary>
    ''' Overwrites one station with a fixed report built from its ID and sends it directly through
    ''' SendMETAR with the given seconds.
    ''' </summary>
    Public Shared Sub ClearStation(ByVal index As Long, ByVal seconds As Integer)
        Dim FSData As String
        If FSIO.Connected Then
            If Not WorldData.Weather.PointData Is Nothing Then
                If UBound(WorldData.Station.StationData) >= index Then
                    Dim Wx As WorldData.Weather.WeatherType

                    Wx = Interpolation.GetInterpolatedWx(WorldData.Station.StationData(index).Latitude, WorldData.Station.StationData(index).Longitude, 0, False, WorldData.Station.StationData(index).ICAOID, False, False, False)

                    If Wx.ICAOID.Length = 3 Then Wx.ICAOID += "Z"

                    Dim ICAOID As String = Wx.ICAOID

                    ' Padding runs both before and after the "$" rewrite, so any three-character
                    ' ID reaches the report as four characters.
                    If ICAOID.StartsWith("$") Then ICAOID = "9" & ICAOID.Substring(1)

                    If ICAOID.Length = 3 Then ICAOID += "Z"

                    ' Only the station ID changes between calls; the rest of the report is a
                    ' constant string.
                    FSData = ICAOID & " 000000Z 00000KT&D305NG 100KM CLR 15/7 Q1013"

                    Try
                        Logging.AddMessage("Cleared via String: " & FSData, Logging.CategoryType.FSWriteCategory, Nothing)
                        Call FSIO.SendMETAR(FSData, seconds)

                    Catch ex As Exception

                        Logging.AddMessage("Simconnect Error - Cannot send data...", Logging.CategoryType.ErrorCategory, Nothing)

                        ' On failure FSIO is disconnected, but unlike SendStation this method does
                        ' not set ResetWriteFlag.
                        FSIO._Disconnect()
                        Exit Sub
                    End Try

                End If
            End If

        End If
    End Sub

End Class
