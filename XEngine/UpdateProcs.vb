' Finds the stations nearest the simulator's current latitude and longitude and stores them in
' Station.ClosestStations, and queues an Open request with SCAccess while disconnected; both
' routines return early when GlobalData.FSIO is Nothing.
#Region " Imports "

Imports XEngine_Module_Interface
Imports System
Imports FSInterface
Imports WorldData

#End Region

Public Class UpdateProcs

#Region " Functions - Updatable "

    Public Shared Sub Update_ClosestStation()

        If Not GlobalData.FSIO Is Nothing Then
            If GlobalData.FSIO.Connected Then
                'try to scan for stations within a range
                Dim closest As Station.ClosestStationStruct = New Station.ClosestStationStruct
                Dim scanrange As Integer = GlobalData.ForcedScanRange
                ' Each failed scan doubles the range, so a ForcedScanRange of 10 scans with 10 and
                ' 20, then 20 and 40, and so on until WithinRange is set.
                While closest.WithinRange Is Nothing
                    closest = Station.ScanClosestStations( _
                    GlobalData.FSIO.fslatitude, GlobalData.FSIO.fslongitude, scanrange, scanrange * 2)
                    scanrange *= 2
                End While
                Station.ClosestStations = closest
            End If
        End If

    End Sub

    Public Shared Sub Attempt_SimConnect_Connection()

        If GlobalData.FSIO Is Nothing Then Exit Sub
        If Not GlobalData.FSIO.Connected Then
            SCAccess.Add_To_Queue(New SCAccess.SCQueueStruct With _
            {.QType = SCAccess.Qtypes.Open}, False)
            ' Blocks the calling thread one second after queuing.
            Threading.Thread.Sleep(1000)
        End If

    End Sub

#End Region

End Class
