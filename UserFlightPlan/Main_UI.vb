' A form gathers departure, destination and alternate airport IDs plus speed and cruise altitude,
' either typed in or imported from a .pln file, and builds a flight plan from station lookups. The
' plan lives in Shared fields, so it outlives the form and is read back through FlightPlanData. On
' the next load, a plan that has a departure is shown again with its airports locked. Process
' publishes the plan to FlightPlan.FlightPlanData and closes only when both departure and
' destination resolved. Import also stores the chosen file's folder in the current user's
' registry.
Imports Microsoft.Win32
Imports ZalneNorControls

Public Class Main_UI

    ''' <summary>
    ''' Shared so the plan survives closing the form; Load tests its departure to decide whether to
    ''' redisplay and lock it.
    ''' </summary>
    Private Shared mFPStruct As FlightPlan.FPStruct
    Private Shared mFPDept As FlightPlan.GenericStruct
    Private Shared mFPDest As FlightPlan.GenericStruct
    Private Shared mFPAlt As FlightPlan.GenericStruct
    ''' <summary>
    ''' One scratch waypoint, filled in turn for departure, destination and alternate before each is
    ''' stored into Waypoints.
    ''' </summary>
    Private Shared mFPWaypoint As FlightPlan.Waypoint

    Dim DeptID As String
    Dim DeptLat As Single
    Dim DeptLon As Single

    Dim DestID As String
    Dim DestLat As Single
    Dim DestLon As Single

    Dim AltID As String
    Dim AltLat As Single
    Dim AltLon As Single

    Dim FPCruise As Integer
    Dim FPSpd As Integer

#Region "Clicks"

    Private Sub btn_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Close.Click
        ' Closing goes through Clear, so the boxes are emptied and re-enabled, but the shared plan
        ' itself is left untouched.
        btn_Clear_Click(sender, e)
        Me.Close()
    End Sub

    Private Sub btn_Import_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Import.Click

        OpenFileDialog1.InitialDirectory = FSInterface.FilesClass.GetFSMyDocumentsPath


        OpenFileDialog1.Filter = "Plan files (*.pln)|*.pln"
        ' Emptied so a file picked in an earlier import is not preselected.
        OpenFileDialog1.FileName = Nothing

        Dim NewPlan As String


        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            NewPlan = OpenFileDialog1.FileName
            getFpData(NewPlan)
            ' Locks the airport fields so Process keeps the imported airports; a cancelled
            ' import leaves them as they were.
            txtDeptID.Enabled = False
            txtDestID.Enabled = False

            Dim ES_REG_KEY As String = "Software\DraroFen\XEngine"
            Dim ES_REG_VALUE As String = "LastPlanPath"
            Dim FolderName As String

            FolderName = IO.Path.GetDirectoryName(NewPlan)

            ' The stored folder always ends with a separator, so a file name can be appended
            ' directly.
            If Not FolderName.EndsWith("\") Then FolderName &= "\"
            ' CreateSubKey opens the key under HKEY_CURRENT_USER, or creates it when it is
            ' missing.
            Dim Reg As RegistryKey = Registry.CurrentUser.CreateSubKey(ES_REG_KEY)
            Reg.SetValue(ES_REG_VALUE, FolderName, RegistryValueKind.String)
            Reg.Close()

        End If


    End Sub

    Private Sub btn_Process_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Process.Click
        Dim StationRecord As WorldData.Station.StationStruct


        ' Only a typed plan is rebuilt here; after an import or a reload the departure box is
        ' disabled, so the imported airports are kept and only alternate, speed and altitude are
        ' applied below.
        If txtDeptID.Enabled = True Then

            ' Resetting drops any earlier airports, which also leaves Alternate.AirportICAO as
            ' Nothing, so the alternate below is appended rather than overwriting a slot.
            mFPStruct = Nothing
            DeptID = txtDeptID.Text.Trim
            If DeptID.Trim.Length = 0 Then
                MsgBox("you must enter as departure airport for this flight")
                Exit Sub
            End If
            DestID = txtDestID.Text.Trim
            AltID = txtAltID.Text.Trim
            If Not txtSpeed.Text.Trim.Length = 0 Then
                FPSpd = CInt(Val(txtSpeed.Text.Trim))
            Else : FPSpd = 0
            End If

            If Not txtCruiseAlt.Text.Trim.Length = 0 Then
                FPCruise = CInt(Val(txtCruiseAlt.Text.Trim))
            Else : FPCruise = 0
            End If

            ' The ICAOID taken from this lookup is what the Nothing checks near the end of this
            ' method test.
            StationRecord = WorldData.Station.StationLookup(DeptID.Trim.ToUpper, True)
            With mFPDept
                .AirportICAO = StationRecord.ICAOID
                .AirportDecimalLat = StationRecord.Latitude
                .AirportDecimalLon = StationRecord.Longitude
                .AirportName = StationRecord.Name
            End With

            mFPStruct.Departure = mFPDept

            ' Setup the Departure ICAO - since this is the master Departure ICAO for the plan set the waypoint section 
            With mFPWaypoint
                .ICAO = mFPDept.AirportICAO
                .DecLat = mFPDept.AirportDecimalLat
                .DecLon = mFPDept.AirportDecimalLon
                .wpRouteType = FlightPlan.WPRouteTypes.Departure
                .wpType = StationRecord.StationType
            End With
            ' Slots 0 and 1 hold departure and destination; an alternate is appended at index 2.
            ReDim mFPStruct.Waypoints(1)
            mFPStruct.Waypoints(0) = mFPWaypoint

            ' With no destination, slot 1 and Destination stay empty, and the plan is rejected
            ' further down.
            If DestID.Trim.Length > 0 Then
                StationRecord = WorldData.Station.StationLookup(DestID.Trim.ToUpper, True)
                With mFPDest
                    .AirportICAO = StationRecord.ICAOID
                    .AirportDecimalLat = StationRecord.Latitude
                    .AirportDecimalLon = StationRecord.Longitude
                    .AirportName = StationRecord.Name
                End With
                mFPStruct.Destination = mFPDest

                With mFPWaypoint
                    .ICAO = mFPDest.AirportICAO
                    .DecLat = mFPDest.AirportDecimalLat
                    .DecLon = mFPDest.AirportDecimalLon
                    .wpRouteType = FlightPlan.WPRouteTypes.Destination
                    .wpType = StationRecord.StationType
                End With

                mFPStruct.Waypoints(1) = mFPWaypoint

            End If

        End If

        ' Read again outside the typed-entry block so an alternate also applies to imported or
        ' reloaded plans.
        AltID = txtAltID.Text.Trim

        If AltID.Trim.Length > 0 Then
            StationRecord = WorldData.Station.StationLookup(AltID.Trim.ToUpper, True)

            With mFPAlt
                .AirportICAO = StationRecord.ICAOID
                .AirportDecimalLat = StationRecord.Latitude
                .AirportDecimalLon = StationRecord.Longitude
                .AirportName = StationRecord.Name
            End With

            Dim MultAlt As Boolean = False
            ' An existing alternate already occupies the last slot. For example, a typed plan has
            ' Waypoints 0 to 1, and adding an alternate grows it to 0 to 2 with the alternate at
            ' 2. An imported plan that already has an alternate keeps its size, and its last slot
            ' is overwritten.
            If Not mFPStruct.Alternate.AirportICAO Is Nothing Then MultAlt = True

            mFPStruct.Alternate = mFPAlt
            With mFPWaypoint
                .ICAO = mFPAlt.AirportICAO
                .DecLat = mFPAlt.AirportDecimalLat
                .DecLon = mFPAlt.AirportDecimalLon
                .wpRouteType = FlightPlan.WPRouteTypes.Alternate
                .wpType = StationRecord.StationType
            End With
            ' Prevent multiple alternates, not that they make sense...
            If Not MultAlt Then
                ReDim Preserve mFPStruct.Waypoints(UBound(mFPStruct.Waypoints) + 1)
            End If
            mFPStruct.Waypoints(UBound(mFPStruct.Waypoints)) = mFPWaypoint
        End If


        ' Blank boxes fall back to 200 and 5000, written back into the boxes so they show what was
        ' used.
        If (txtSpeed.Text Is Nothing) Or (txtSpeed.Text = "") Then
            txtSpeed.Text = "200"
        End If

        If (txtCruiseAlt.Text Is Nothing) Or (txtCruiseAlt.Text = "") Then
            txtCruiseAlt.Text = "5000"
        End If

        ' Val reads pasted text that the key filter never saw: "abc" gives 0, "150 kt" 150.
        FPSpd = CInt(Val(txtSpeed.Text.Trim))
        FPCruise = CInt(Val(txtCruiseAlt.Text.Trim))

        mFPStruct.FPSpd = FPSpd
        mFPStruct.FPAlt = FPCruise

        ' The plan is published before the checks below, so a plan rejected there is still stored
        ' in FlightPlan.FlightPlanData.
        FlightPlan.FlightPlanData = mFPStruct

        ' Departure is checked first and only the first failure is shown; the form stays open for
        ' correction.
        If FlightPlan.FlightPlanData.Departure.AirportICAO Is Nothing Then
            Dim Msg = New Utility.Msg()
            Msg.Message = "Please choose a proper Departure ICAO ID"
            Msg.Title = "Departure ID not found"
            Msg.ButtonStyle = Utility.Msg.eButtonStyle.OkOnly
            Msg.MessageIcon = Utility.Msg.eMessageIcon.msgExclamation

            Msg.ShowDialog()
            Exit Sub

        ElseIf FlightPlan.FlightPlanData.Destination.AirportICAO Is Nothing Then
            Dim Msg = New Utility.Msg()
            Msg.Message = "Please choose a proper Destination ICAO ID"
            Msg.Title = "Destination ID not found"
            Msg.ButtonStyle = Utility.Msg.eButtonStyle.OkOnly
            Msg.MessageIcon = Utility.Msg.eMessageIcon.msgExclamation

            Msg.ShowDialog()
            Exit Sub

        End If

        Me.Close()
    End Sub

#End Region

    ''' <summary>
    ''' Called with a file name by Import, and without one by Load to redisplay the plan already
    ''' held.
    ''' </summary>
    Private Sub getFpData(Optional ByVal FPName As String = Nothing)
        If Not FPName Is Nothing Then
            mFPStruct = FlightPlan.importFlightPlan(FPName)
        Else
            ' This resolves to this class's own FlightPlanData property, so the shared plan is
            ' simply reread.
            mFPStruct = FlightPlanData
        End If

        txtDeptID.Text = mFPStruct.Departure.AirportICAO
        txtDestID.Text = mFPStruct.Destination.AirportICAO
        txtAltID.Text = mFPStruct.Alternate.AirportICAO

        txtSpeed.Text = mFPStruct.FPSpd
        txtCruiseAlt.Text = mFPStruct.FPAlt

    End Sub

    ''' <summary>
    ''' Declared without a type, so it returns Object holding the shared plan.
    ''' </summary>
    Public Shared ReadOnly Property FlightPlanData()
        Get
            FlightPlanData = mFPStruct
        End Get
    End Property

    Private Sub txtSpeed_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtSpeed.KeyPress
        ' IsNumeric on a single character lets only digits and backspace through; any other key is
        ' blanked and a beep sounds.
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
            Beep()
        End If
    End Sub
    Private Sub txtCruiseAlt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtCruiseAlt.KeyPress
        If Not IsNumeric(e.KeyChar) And e.KeyChar <> vbBack Then
            e.KeyChar = ""
            Beep()
        End If
    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub Main_UI_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' A departure on the shared plan means one was built or imported earlier. Unlike Import,
        ' this also locks the alternate box.
        If Not mFPStruct.Departure.AirportICAO Is Nothing Then
            getFpData()
            txtDeptID.Enabled = False
            txtDestID.Enabled = False
            txtAltID.Enabled = False

        End If

    End Sub

    ''' <summary>
    ''' Only the boxes are reset; re-enabling departure makes the next Process rebuild the plan from
    ''' whatever is typed.
    ''' </summary>
    Private Sub btn_Clear_Click(sender As Object, e As EventArgs) Handles btn_Clear.Click
        txtDeptID.Text = Nothing
        txtDestID.Text = Nothing
        txtAltID.Text = Nothing
        txtSpeed.Text = Nothing
        txtCruiseAlt.Text = Nothing
        txtDeptID.Enabled = True
        txtDestID.Enabled = True
        txtAltID.Enabled = True

    End Sub
End Class
