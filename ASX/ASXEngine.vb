Imports System.Threading
Imports XEngine_Module_Interface

''' <summary>
''' The module XEngine loads from Modules\ASX.dll (Name.NameEngine). LoadModule loads the options
''' and keeps the weather going on a thread of its own until XEngine shuts down.
''' </summary>
Public Class ASXEngine
    Implements Module_Interface

    Public Shared ASXOptions As New ASXOptionSet
    ''' <summary>Set when a send to the simulator failed and the link was dropped.</summary>
    Public Shared ResetWriteFlag As Boolean = False

    Private mProgress As Integer = 0

    Public Function LoadModule() As Boolean Implements Module_Interface.LoadModule
        ASXOptions.LoadOptions()
        Utility.Logging.AddMessage("ASX options loaded from " & FilesDB.Get_ASX_AppData_Folder())
        Dim worker As New Thread(AddressOf WeatherLoop) With {.IsBackground = True, .Name = "ASX weather"}
        worker.Start()
        mProgress = 100
        Return True
    End Function

    Public ReadOnly Property modulename As String Implements Module_Interface.modulename
        Get
            Return "ASX"
        End Get
    End Property

    Public ReadOnly Property loadprogress As Integer Implements Module_Interface.loadprogress
        Get
            Return mProgress
        End Get
    End Property

    ''' <summary>
    ''' While AutomaticDownloads is on, fetches new reports every AutomaticDownloadInterval minutes
    ''' (each fetch sends the weather); between fetches, sends the weather again whenever XEngine's
    ''' closest stations change. Each time the link to the simulator comes up, queues the dynamic rate.
    ''' </summary>
    Private Sub WeatherLoop()
        Dim lastFetch As Date = Date.MinValue
        Dim lastRange As String = Nothing
        Dim linked As Boolean = False
        Do Until GlobalData.ForceShutDown
            Try
                Dim wasLinked = linked
                linked = GlobalData.FSIO IsNot Nothing AndAlso GlobalData.FSIO.Connected
                If linked AndAlso Not wasLinked Then WeatherOutput.SendDynamicRate()
                Dim inRange = StationsInRange()
                If CBool(ASXOptions.Item("AutomaticDownloads")) AndAlso Now >= lastFetch.AddMinutes(CInt(ASXOptions.Item("AutomaticDownloadInterval"))) Then
                    lastFetch = Now
                    lastRange = inRange
                    Synthesis.RefreshWx(True)
                ElseIf inRange <> lastRange Then
                    lastRange = inRange
                    WeatherOutput.SendLocalRange()
                End If
            Catch ex As Exception
                Utility.Logging.AddMessage("ASX weather update failed: " & ex.Message, Utility.Logging.CategoryType.ErrorCategory, "ASX")
            End Try
            Thread.Sleep(1000)
        Loop
    End Sub

    Private Shared Function StationsInRange() As String
        Dim inRange = WorldData.Station.ClosestStations.WithinRange
        Return If(inRange Is Nothing, "", String.Join(",", inRange.Select(Function(s) s.StationDataIndex)))
    End Function
End Class
