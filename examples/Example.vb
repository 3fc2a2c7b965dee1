Imports Microsoft.Win32
Imports Utility

''' <summary>
''' Opens one of the dialogs or controls that no program of the suite opens, doing the host's part
''' first, and prints what it gives back. Usage: Example.exe LicenseEntry | Msg | Main_UI |
''' Configuration_Control | WeatherConfig_Control | ReportMask
''' </summary>
Module Example

    ''' <summary>
    ''' The first argument picks which dialog or control to open. Logging and visual styles are set
    ''' up before any form is created, so every case shares them.
    ''' </summary>
    Sub Main(ByVal args As String())
        ' With no argument the name is empty, which matches no case and prints the usage line.
        Dim name As String = If(args.Length > 0, args(0), "")
        Logging.Init(IO.Path.Combine(IO.Path.GetTempPath(), "example.log"))
        Application.EnableVisualStyles()
        Select Case name
            Case "LicenseEntry"
                Dim dialog As New LicenseEntry
                dialog.ShowDialog()
                ' Cancel reports whether the dialog was dismissed; ThisKey is printed only when it
                ' was not.
                Console.WriteLine(If(dialog.Cancel, "Cancel", "ThisKey=" & dialog.ThisKey))
            Case "Msg"
                Dim dialog As New Msg With {.Title = "Example", .Message = "A message from the example host.", .ButtonStyle = Msg.eButtonStyle.OkCancel,
                                            .MessageIcon = Msg.eMessageIcon.msgQuestion}
                dialog.ShowDialog()
                Console.WriteLine("Result=" & dialog.ButtonDialogResult.ToString)
            Case "Main_UI"
                ' The station database, loaded as XEngine loads it.
                Using key = Registry.CurrentUser.OpenSubKey("Software\DraroFen\XEngine")
                    ' The airport data folder is set before the station mapping file is read, so
                    ' Main_UI opens with the station database already loaded.
                    WorldData.Station.airportdatafolder = Misc.FormatPath(CStr(key.GetValue("Install_Path")))
                End Using
                FSInterface.FilesClass.GetFSStationMappingFile()
                Dim dialog As New User_FlightPlan.Main_UI
                dialog.ShowDialog()
                ' The plan is read from the shared FlightPlanData after the dialog closes. A plan
                ' with no waypoints prints an empty list rather than failing on the Nothing array.
                Dim plan = User_FlightPlan.FlightPlan.FlightPlanData
                Console.WriteLine("Departure=" & plan.Departure.AirportICAO & " Destination=" & plan.Destination.AirportICAO & " Alternate=" & plan.Alternate.AirportICAO &
                                  " Speed=" & plan.FPSpd & " Altitude=" & plan.FPAlt & " Waypoints=" &
                                  If(plan.Waypoints Is Nothing, "", String.Join(",", plan.Waypoints.Select(Function(w) w.ICAO))))
            Case "Configuration_Control"
                ' Options are loaded before Update_Form, so the panel's controls show the stored
                ' values and not blanks.
                ASX.ASXEngine.ASXOptions.LoadOptions()
                Dim panel As New ASX.Configuration_Control
                panel.Update_Form()
                ShowOnForm(panel)
            Case "WeatherConfig_Control"
                ShowOnForm(New ASX.WeatherConfig_Control)
            Case "ReportMask"
                Dim mask As New ASX.ReportMask
                mask.ShowDialog()
            Case Else
                Console.WriteLine("Usage: Example.exe LicenseEntry | Msg | Main_UI | Configuration_Control | WeatherConfig_Control | ReportMask")
        End Select
    End Sub

    ''' <summary>
    ''' Wraps a bare control in a modal form titled with the control's type name. The client area is
    ''' sized to the control, so the form shows all of it.
    ''' </summary>
    Private Sub ShowOnForm(ByVal control As Control)
        Dim host As New Form With {.Text = control.GetType.Name, .ClientSize = control.Size}
        host.Controls.Add(control)
        host.ShowDialog()
    End Sub
End Module
