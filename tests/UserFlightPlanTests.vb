Imports System.IO
Imports User_FlightPlan
Imports Utility
Imports WorldData

Public Class FlightPlanDialogTests

    ''' <summary>
    ''' xUnit builds a new instance for each test, so this resets the Shared station lists before
    ''' every test: KSEA and KPDX as stations, and KBFI only as an airport.
    ''' </summary>
    Public Sub New()
        Station.StationData = {New Station.StationStruct With {.ICAOID = "KSEA", .Name = "Seattle", .Latitude = 47.449F, .Longitude = -122.309F, .StationType = Station.StationTypes.Weather},
                               New Station.StationStruct With {.ICAOID = "KPDX", .Name = "Portland", .Latitude = 45.589F, .Longitude = -122.597F}}
        Station.AirportData = {New Station.StationStruct With {.ICAOID = "KBFI", .Name = "Boeing Field", .Latitude = 47.53F, .Longitude = -122.302F, .StationType = Station.StationTypes.Airport}}
    End Sub

    Private Shared Function Box(form As Main_UI, name As String) As TextBox
        Return UI.Find(Of TextBox)(form, name)
    End Function

    ''' <summary>
    ''' Clicks a button of the dialog; a Msg it opens is answered OK and its message returned, any
    ''' other dialog (the file dialog) is closed.
    ''' </summary>
    Private Shared Function Press(form As Main_UI, button As String) As String
        ' Stays Nothing when the button opens no Msg, which is how a test checks that processing
        ' raised no message.
        Dim said As String = Nothing
        ' The click runs its handler synchronously, and a modal dialog blocks it; the timer's Tick
        ' still fires from the dialog's message loop, so the timer is what answers or closes the
        ' dialog and lets ClickOn return.
        Using answer As New Timer With {.Interval = 100}
            AddHandler answer.Tick, Sub()
                                        ' ToArray takes a snapshot, because answering or closing a
                                        ' form changes OpenForms during the loop.
                                        For Each open In Application.OpenForms.OfType(Of Msg).ToArray
                                            said = open.Message
                                            UI.ClickOn(UI.Find(Of Control)(open, "btn_OK"))
                                        Next
                                        For Each open In Application.OpenForms.Cast(Of Form).Where(Function(f) Not TypeOf f Is Main_UI AndAlso Not TypeOf f Is Msg).ToArray
                                            open.Close()
                                        Next
                                    End Sub
            answer.Start()
            UI.ClickOn(UI.Find(Of Control)(form, button))
        End Using
        Return said
    End Function

    <Fact>
    Public Sub TypedPlan_AlternateReplaced_ClearAndUnknownDeparture()
        Stand.NewFolder()
        ' Clears the held plan so the form does not open on a plan left by another test.
        FlightPlan.FlightPlanData = Nothing
        Using form As New Main_UI
            form.Show()
            Press(form, "btn_Clear")
            ' Lower case is accepted, and the plan ends up holding "KSEA".
            Box(form, "txtDeptID").Text = "ksea"
            Box(form, "txtDestID").Text = "KPDX"
            Box(form, "txtAltID").Text = "KBFI"
            ' A cancelled import leaves the typed airports in use.
            Press(form, "btn_Import")
            Assert.True(Box(form, "txtDeptID").Enabled)
            ' A valid plan shows no Msg and hides the form.
            Assert.Null(Press(form, "btn_Process"))
            Assert.False(form.Visible)
        End Using
        Dim plan = FlightPlan.FlightPlanData
        Assert.Equal({"KSEA", "KPDX", "KBFI"}, {plan.Departure.AirportICAO, plan.Destination.AirportICAO, plan.Alternate.AirportICAO})
        Assert.Equal(45.589F, plan.Destination.AirportDecimalLat)
        Assert.Equal("Boeing Field", plan.Alternate.AirportName)
        ' Speed and altitude were never typed and come out as 200 and 5000.
        Assert.Equal(200, plan.FPSpd)
        Assert.Equal(5000, plan.FPAlt)
        Assert.Equal({"KSEA", "KPDX", "KBFI"}, plan.Waypoints.Select(Function(w) w.ICAO).ToArray)
        ' The alternate is the last waypoint, marked Alternate and typed Airport like its
        ' AirportData entry.
        Assert.Equal(FlightPlan.WPRouteTypes.Alternate, plan.Waypoints(2).wpRouteType)
        Assert.Equal(Station.StationTypes.Airport, plan.Waypoints(2).wpType)

        Using form As New Main_UI
            form.Show()
            ' The held plan is shown read-only; a second alternate replaces the first.
            Assert.Equal("KSEA", Box(form, "txtDeptID").Text)
            Assert.False(Box(form, "txtDeptID").Enabled)
            Box(form, "txtAltID").Text = "KSEA"
            ' Pasted text is not filtered by the key handler.
            Box(form, "txtSpeed").Text = "150 kt"
            Press(form, "btn_Process")
        End Using
        plan = FlightPlan.FlightPlanData
        ' Three waypoints with KSEA last, so the departure and the alternate may be the same
        ' airport.
        Assert.Equal(3, plan.Waypoints.Length)
        Assert.Equal("KSEA", plan.Waypoints(2).ICAO)
        ' The pasted "150 kt" comes through as 150.
        Assert.Equal(150, plan.FPSpd)

        Using form As New Main_UI
            form.Show()
            Press(form, "btn_Clear")
            Assert.True(Box(form, "txtDeptID").Enabled)
            Assert.Equal("", Box(form, "txtDeptID").Text)
            ' ZZZZ is in neither list; the departure check is what gets reported, not the bad
            ' cruise altitude "high".
            Box(form, "txtDeptID").Text = "ZZZZ"
            Box(form, "txtDestID").Text = "KPDX"
            Box(form, "txtCruiseAlt").Text = "high"
            Assert.Equal("Please choose a proper Departure ICAO ID", Press(form, "btn_Process"))
            ' A failed check leaves the dialog open for correction.
            Assert.True(form.Visible)
            Box(form, "txtDeptID").Text = "KSEA"
            Box(form, "txtDestID").Text = "QQQQ"
            Assert.Equal("Please choose a proper Destination ICAO ID", Press(form, "btn_Process"))
            Assert.True(form.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub ImportedPlan_FillsTheDialogAndThePlan()
        Dim folder = Stand.NewFolder()
        Dim pln = Path.Combine(folder, "KSEAKPDX.pln")
        ' A plan file in the simulator's XML layout, with positions given in degrees, minutes and
        ' seconds.
        File.WriteAllText(pln, "<?xml version=""1.0"" encoding=""UTF-8""?>
<SimBase.Document Type=""AceXML"" version=""1,0"">
  <FlightPlan.FlightPlan>
    <FPType>IFR</FPType>
    <CruisingAlt>9000</CruisingAlt>
    <DepartureID>KSEA</DepartureID>
    <DepartureLLA>N47° 26' 59.99"",W122° 18' 29.99"",+000433.00</DepartureLLA>
    <DestinationID>KPDX</DestinationID>
    <DestinationLLA>N45° 35' 19.00"",W122° 35' 51.00"",+000030.00</DestinationLLA>
    <DepartureName>Seattle-Tacoma Intl</DepartureName>
    <DestinationName>Portland Intl</DestinationName>
    <ATCWaypoint id=""KSEA""><ATCWaypointType>Airport</ATCWaypointType><WorldPosition>N47° 26' 59.99"",W122° 18' 29.99"",+000433.00</WorldPosition></ATCWaypoint>
    <ATCWaypoint id=""OLM""><ATCWaypointType>VOR</ATCWaypointType><WorldPosition>N46° 58' 18.00"",W122° 54' 7.00"",+000000.00</WorldPosition></ATCWaypoint>
    <ATCWaypoint id=""KPDX""><ATCWaypointType>Airport</ATCWaypointType><WorldPosition>N45° 35' 19.00"",W122° 35' 51.00"",+000030.00</WorldPosition></ATCWaypoint>
  </FlightPlan.FlightPlan>
</SimBase.Document>")
        Using form As New Main_UI
            form.Show()
            ' getFpData is private, so reflection reaches it and hands it the path directly, with
            ' no file dialog involved.
            form.GetType.GetMethod("getFpData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {pln})
            Assert.Equal("KPDX", Box(form, "txtDestID").Text)
            Assert.Equal("9000", Box(form, "txtCruiseAlt").Text)
        End Using
        ' importFlightPlan parses the same file without any form.
        Dim plan = FlightPlan.importFlightPlan(pln)
        Assert.Equal("Seattle-Tacoma Intl", plan.Departure.AirportName)
        ' N47° 26' 59.99" is 47 + 26/60 + 59.99/3600 = 47.44999…, which is 47.45 to three places.
        Assert.Equal(47.45, plan.Departure.AirportDecimalLat, 3)
        ' W122° 18' 29.99" is 122 + 0.3 + 0.00833 = 122.3083, made negative for west.
        Assert.Equal(-122.3083, plan.Departure.AirportDecimalLon, 3)
        Assert.Equal({"KSEA", "OLM", "KPDX"}, plan.Waypoints.Select(Function(w) w.ICAO).ToArray)
        ' The middle waypoint is Enroute, and its ATCWaypointType VOR becomes StationTypes.VOR.
        Assert.Equal(FlightPlan.WPRouteTypes.Enroute, plan.Waypoints(1).wpRouteType)
        Assert.Equal(Station.StationTypes.VOR, plan.Waypoints(1).wpType)
        ' N46° 58' 18" is 46 + 0.96667 + 0.005 = 46.9717.
        Assert.Equal(46.9717, plan.Waypoints(1).DecLat, 3)
    End Sub
End Class
