''' <summary>
''' Runs an installer wizard one page at a time. FormActionCounter holds the current page,
''' btn_Next_Click and btn_Previous_Click move it, and Loadit runs the matching Form_N_Action. Page
''' 2 proves write access to the simulator's aircraft folders and copies the gauge DLL and two map
''' images. Pages 3 and 4 fill AircraftPath with the panel.cfg files found under the Airplanes and
''' Rotorcraft folders. Page 6 edits each file, adding a "WindowNN=XGauge" entry and a [WindowNN]
''' section for the gauge, and keeps a backup that Delete mode later restores. Pages must run in
''' order, because page 6 relies on the list from page 4 and the mode chosen on page 5.
''' </summary>
Public Class WizardForm

    ''' <summary>
    ''' The three modes picked by the radio buttons on page 5; Delete belongs to the UNINSTALL
    ''' choice and restores the backup instead of editing the file.
    ''' </summary>
    Public Enum InstModes As Integer
        Append = 0
        Insert = 1
        Delete = 2
    End Enum

    ''' <summary>
    ''' rb_Insert (INSERT) is checked in the designer, so Form_6_Action normally replaces this
    ''' default with Insert.
    ''' </summary>
    Dim InstallMode As InstModes = InstModes.Append
    ''' <summary>
    ''' Zero-based window number used for the gauge in Insert mode, set by Form_6_Action to the
    ''' chosen list item minus one. In Append mode every condition that mentions it is already
    ''' decided by the mode test, so it does not change the result there.
    ''' </summary>
    Dim InsertNumber As Integer = 5

    ''' <summary>
    ''' Current wizard page: 0 is the welcome screen shown on load, Next raises it up to 10 and
    ''' Previous lowers it no further than 2.
    ''' </summary>
    Dim FormActionCounter As Integer = 0
    ''' <summary>
    ''' Full paths of the panel.cfg files found by scanfolder, grown one slot per match; Nothing
    ''' means no panel has been found yet, and pages 3 and 4 reset it so a repeated scan does not
    ''' add duplicates.
    ''' </summary>
    Dim AircraftPath() As String = Nothing

    ''' <summary>
    ''' Sets up the welcome page: Previous and the mode controls stay hidden until the pages that
    ''' use them, and the window-number list is preselected to its fourth item so page 5 starts with
    ''' a choice made.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This runs when the screen is opened
        btn_Previous.Enabled = False
        btn_Previous.Visible = False
        rb_Append.Visible = False
        rb_Insert.Visible = False
        rb_Uninstall.Visible = False
        cb_WindowNumber.Visible = False
        lbl_WindowNumber.Visible = False
        cb_WindowNumber.SelectedIndex = 3
        txt_Title.Text = "Welcome..." & vbCrLf & vbCrLf
        txt_detail.Text = "This installation wizard utility will install, update or uninstall the Active Sky X XGauge for all your currently-"
        txt_detail.Text &= "installed FSX Aircraft.  The gauge will be available by using the View, Instruments menu item from "
        txt_detail.Text &= "within FSX and/or by the Shift-N panel shortcut key (where N is the desired shortcut key of your choice)."
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= "To use this wizard, you must be logged on to your computer with administrator rights, and if using vista, "
        txt_detail.Text &= "you must run this program as adminstrator (right click the XGauge Install Wizard icon)."
        txt_detail.Text &= ""
    End Sub

    ''' <summary>
    ''' Page 1 only shows text; the access check runs when Next moves to page 2.
    ''' </summary>
    Private Sub Form_1_Action()
        ' action to run page 1
        btn_Previous.Enabled = False
        btn_Previous.Visible = False
        txt_Title.Text = "Access Verification"
        txt_detail.Text = "We are now ready to copy the gauge files and verify that you have proper configuration and rights to your FSX aircraft folders.  "
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= "Press NEXT when you are ready to continue..."
    End Sub

    ''' <summary>
    ''' Page 2 proves write access and installs the shared gauge files. Only after the panel-file
    ''' check passes does it copy xgauge.DLL into the Gauges folder and the two map images into the
    ''' private data folder. A failure or a missing folder sets Next to Finish, so the wizard can
    ''' only close from there.
    ''' </summary>
    Private Sub Form_2_Action()
        ' action to run page 2
        btn_Previous.Enabled = False
        btn_Previous.Visible = False

        ' Verify WE HAVE ACCESS TO FSX directories.
        Dim AirPlanePath As String = FilesClass.GetFSPath(True) & "SimObjects\Airplanes"

        ' Every path here is built by appending names directly to GetFSPath(True). Dir with the
        ' Directory attribute returns an empty string when the Airplanes folder does not exist,
        ' which leads to the "unable to locate" error.
        If Not AirPlanePath Is Nothing And Dir(AirPlanePath, FileAttribute.Directory) <> "" Then
            Try
                ' make file copies so that i know i have full access rights to fsx directories.
                Dim filesource As String = AirPlanePath & "\C172\Panel\Panel.cfg"
                Dim filedir As String = AirPlanePath & "\C172\Panel\Panel.ttt"
                ' Removes any Panel.ttt left from an earlier run, so the copy made next is a fresh
                ' snapshot of Panel.cfg.
                If Dir(filedir, FileAttribute.Normal) <> "" Then Kill(filedir)
                FileCopy(filesource, filedir)
                ' Open panel.cfg file to append access check
                Dim filenum As Integer = FreeFile()
                ' Opening Panel.cfg for Append with write access is the real rights test: a denied
                ' or locked file throws here and lands in the catch. Otherwise a "//" line is
                ' appended, and the snapshot is then copied back so Panel.cfg ends exactly as it
                ' started.
                FileOpen(filenum, filesource, OpenMode.Append, OpenAccess.Write, OpenShare.Shared)
                PrintLine(filenum, "//")
                FileClose(filenum)
                ' restore original
                FileCopy(filedir, filesource)
                Kill(filedir)
                ' Copy Gauge to FSX
                Dim gaugesource As String = Application.StartupPath & "\xgauge.DLL"
                Dim gaugedest As String = FilesClass.GetFSPath(True) & "Gauges\xgauge.DLL"
                FileCopy(gaugesource, gaugedest)
                ' Copy map blank to FSX
                gaugesource = Application.StartupPath & "\ASXMapBlank.jpg"
                ' The map images need the private data folder. If that folder cannot be found, the
                ' DLL has already been copied, but the page still reports an error and ends the
                ' wizard.
                If FilesClass.GetFSPrivateDataPath(True) IsNot Nothing Then
                    gaugedest = FilesClass.GetFSPrivateDataPath(True) & "ASXMapBlank.jpg"
                    FileCopy(gaugesource, gaugedest)
                    ' Copy map request in progress to FSX
                    gaugesource = Application.StartupPath & "\ASXMapReqInProg.jpg"
                    gaugedest = FilesClass.GetFSPrivateDataPath(True) & "ASXMapReqInProg.jpg"
                    FileCopy(gaugesource, gaugedest)
                    ' success!  
                    txt_Title.Text = "Gauge files copied and access check completed successfully.  You appear to have proper configuration and rights."
                    txt_detail.Text = vbCrLf
                    txt_detail.Text &= vbCrLf
                    txt_detail.Text &= "Press NEXT when you are ready to continue..."
                Else
                    txt_Title.Text = "Error"
                    txt_detail.Text = "We were unable to locate your FSX Application Data folder.  Please try again and/or read the documentation regarding manual X Gauge installation."
                    btn_Next.Text = "Finish"
                End If
            Catch ex As Exception
                ' Best-effort rollback that puts the Panel.ttt snapshot back over Panel.cfg in
                ' case the failure came after the "//" line was appended. Errors here, such as the
                ' snapshot never having been made, are ignored so the error page still shows.
                Try
                    Dim filesource As String = AirPlanePath & "\C172\Panel\Panel.cfg"
                    Dim filedir As String = AirPlanePath & "\C172\Panel\Panel.ttt"
                    FileCopy(filedir, filesource)
                    Kill(filedir)
                Catch ex2 As Exception
                End Try
                txt_Title.Text = "Error"
                txt_detail.Text = "Problem checking for access rights to FSX aircraft folders.  You may need to adjust your windows security rights and if running vista, make sure you run this program as administrator (right click the X Gauge Wizard icon).  This can also occur when FSX is open.  Make sure it is CLOSED before trying again."
                btn_Next.Text = "Finish"
            End Try
        Else
            txt_Title.Text = "Error"
            txt_detail.Text = "We were unable to locate your FS folder.  Please try again and/or read the documentation regarding manual X Gauge installation."
            btn_Next.Text = "Finish"
        End If

    End Sub

    ''' <summary>
    ''' Page 3 clears AircraftPath, so coming back here with Previous and moving on rescans from
    ''' scratch.
    ''' </summary>
    Private Sub Form_3_Action()
        ' Runs when this pages action is run.
        btn_Previous.Enabled = True
        btn_Previous.Visible = True
        txt_Title.Text = "Aircraft Scan"
        txt_detail.Text = "We are now ready to scan for your existing FSX installed aircraft panels."
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= "Press NEXT when you are ready to continue..."
        AircraftPath = Nothing
    End Sub

    ''' <summary>
    ''' Adds to AircraftPath the panel.cfg of every panel folder two levels below foldername. Each
    ''' child is treated as an aircraft, and each of its subfolders whose name starts with PANEL in
    ''' any letter case and holds a panel.cfg counts, so one aircraft can add several entries. A
    ''' missing foldername adds nothing, and a failure listing its children shows the error page.
    ''' </summary>
    Private Sub scanfolder(ByVal foldername As String)
        ' scans the aircraft folders for panel subfolders with a panel.cfg
        Try

            Dim scandir As String = foldername
            ' Guard so a missing Airplanes or Rotorcraft folder is skipped quietly instead of
            ' making GetDirectories throw.
            If Dir(scandir, FileAttribute.Directory) <> "" Then
                Dim dirinfo As New IO.DirectoryInfo(scandir)
                Dim dir1 As IO.DirectoryInfo = Nothing
                For Each dir1 In dirinfo.GetDirectories()
                    Dim dirinfo2 As New IO.DirectoryInfo(dir1.FullName)
                    Dim dir2 As IO.DirectoryInfo = Nothing
                    ' An aircraft whose subfolders cannot be listed is skipped like a failing
                    ' subfolder, and the scan goes on with the next aircraft.
                    Try
                        For Each dir2 In dirinfo2.GetDirectories()
                            Try
                                ' UCase makes the prefix test case-insensitive, so "panel",
                                ' "Panel" and "PANEL.1" all match.
                                If UCase(dir2.Name).StartsWith("PANEL") Then
                                    If Dir(dir2.FullName & "\panel.cfg", FileAttribute.Normal) <> "" Then
                                        ' found panel module
                                        ' add aircraft path to aircraft array
                                        If AircraftPath Is Nothing Then ReDim AircraftPath(0) Else ReDim Preserve AircraftPath(UBound(AircraftPath) + 1)
                                        ' The array starts as Nothing, so the first match creates
                                        ' one slot and later matches grow it by one while keeping
                                        ' earlier paths; each new path goes in the last slot.
                                        AircraftPath(UBound(AircraftPath)) = dir2.FullName & "\panel.cfg"
                                    End If
                                End If
                            Catch ex As Exception
                            End Try
                        Next
                    Catch ex As Exception
                    End Try
                    dirinfo2 = Nothing
                Next
                dirinfo = Nothing
            End If

        Catch ex As Exception
            txt_Title.Text = "Error"
            txt_detail.Text = "Problem scanning for aircraft.  You may need to adjust your windows security rights and if running vista, make sure you run this program as administrator (right click the X Gauge Wizard icon)."
            btn_Next.Text = "Finish"
        End Try
    End Sub

    ''' <summary>
    ''' Page 4 scans and reports how many panel files were found, as UBound plus one. When neither
    ''' folder yields a panel, AircraftPath stays Nothing, UBound throws, and the catch shows the
    ''' scanning error page with Finish.
    ''' </summary>
    Private Sub Form_4_Action()
        btn_Previous.Enabled = True
        btn_Previous.Visible = True
        ' Scans for aircraft, reports findings, and allows user to proceed.
        Try
            ' Reset here as well as on page 3, so returning to page 4 from page 5 does not count
            ' panels twice.
            AircraftPath = Nothing
            ' scan default location
            Dim ScanPath As String = FilesClass.GetFSPath(True) & "SimObjects\Airplanes"

            ' Rotorcraft panels are added after the Airplanes ones in the same list.
            scanfolder(ScanPath)
            ScanPath = FilesClass.GetFSPath(True) & "SimObjects\Rotorcraft"
            scanfolder(ScanPath)

            ' report results
            txt_Title.Text = "Aircraft Scan Complete"
            ' The count is of panel files, not aircraft; an aircraft with two panel folders adds
            ' two.
            txt_detail.Text = "We are now ready to continue adjusting " & (UBound(AircraftPath) + 1).ToString & " aircraft panels."
            txt_detail.Text &= vbCrLf
            txt_detail.Text &= vbCrLf
            txt_detail.Text &= "Press NEXT when you are ready to continue..."
        Catch ex As Exception
            txt_Title.Text = "Error"
            txt_detail.Text = "Problem scanning for aircraft.  You may need to adjust your windows security rights and if running vista, make sure you run this program as administrator (right click the X Gauge Wizard icon)."
            btn_Next.Text = "Finish"
        End Try
    End Sub

    ''' <summary>
    ''' Page 5 only reveals the mode radio buttons and the window-number list; their values are read
    ''' when Next runs page 6.
    ''' </summary>
    Private Sub Form_5_Action()
        ' Screen to select other options.
        btn_Previous.Enabled = True
        btn_Previous.Visible = True
        txt_Title.Text = "Choose Installation Mode"
        txt_detail.Text = "If you choose APPEND mode, X Gauge will be installed into each aircraft as the last window panel.  If more than 9 "
        txt_detail.Text &= "window panels exist the only way to bring up X Gauge will be via the View, Instruments menu option.  "
        txt_detail.Text &= "If you choose INSERT mode, you can specify which panel number you would like X Gauge to populate, and any gauges already "
        txt_detail.Text &= "at that position will be shifted to the next position.  INSERT is recommended for consistent shift-N panel popup shortcuts.  "
        txt_detail.Text &= "Choose UNINSTALL mode to uninstall X Gauge from all aircraft."
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= vbCrLf
        txt_detail.Text &= "Select your options and press NEXT when you are ready to continue..."
        rb_Append.Visible = True
        rb_Insert.Visible = True
        rb_Uninstall.Visible = True
        cb_WindowNumber.Visible = True
        lbl_WindowNumber.Visible = True
    End Sub

    ''' <summary>
    ''' Page 6 applies the chosen mode to every path in AircraftPath. Each file is read into
    ''' filecontents, stopping at the first line containing "XGauge". In Delete mode the backup is
    ''' copied back. Otherwise a file that is unmarked and has at least 10 lines gets the gauge
    ''' lines inserted, is written to a side file, backed up and then replaced. PanelsIns counts the
    ''' files taken into the install branch and drives the final message.
    ''' </summary>
    Private Sub Form_6_Action()
        ' take action installing config and gauge in panel.
        btn_Previous.Enabled = True
        btn_Previous.Visible = True

        ' set options
        If rb_Append.Checked Then InstallMode = InstModes.Append
        ' If no button is checked, InstallMode keeps its previous value.
        If rb_Insert.Checked Then InstallMode = InstModes.Insert
        If rb_Uninstall.Checked Then InstallMode = InstModes.Delete
        If InstallMode = InstModes.Insert Then
            ' Val reads the leading number of the chosen item's text, and one is subtracted to
            ' make it zero-based: an item reading "6" gives InsertNumber 5.
            InsertNumber = Val(cb_WindowNumber.Items(cb_WindowNumber.SelectedIndex)) - 1
        End If
        rb_Append.Visible = False
        rb_Insert.Visible = False
        rb_Uninstall.Visible = False
        cb_WindowNumber.Visible = False
        lbl_WindowNumber.Visible = False

        ' now do the dirty work of file editing and copy.
        Try
            ' Stays 0 in Delete mode, because only the install branch raises it.
            Dim PanelsIns As Integer = 0
            ' loop here for "Aircraftpath" array that holds path/filename to all aircraft
            '   e.g. ==> "C:\Program Files\Microsoft Games\Microsoft Flight Simulator X\SimObjects\Airplanes\Aircreation\EFI Interactive panels\panel\panel.cfg"
            If AircraftPath IsNot Nothing Then
                For i1 As Integer = 0 To UBound(AircraftPath)
                    ' Each panel gets its own Try, so a failing file shows a message box naming it
                    ' and the loop moves on to the next path.
                    Try
                        Dim isAircreation As Boolean = InStr(AircraftPath(i1), "Aircreation") <> 0 ' special processing rules for aircreation panels.
                        ' Get file contents into array.
                        Dim filenum As Integer = FreeFile()
                        Dim filecontents As New ArrayList
                        FileOpen(filenum, AircraftPath(i1), OpenMode.Input, OpenAccess.Read, OpenShare.Shared)
                        Dim AlreadyInstalled As Boolean = False
                        ' A line containing "XGauge" marks an earlier install, and reading stops
                        ' there. filecontents then holds only the lines above it, but that partial
                        ' list is never written, because the flag skips the edit.
                        While Not EOF(filenum)
                            Dim reader As String = LineInput(filenum)
                            If Not reader Is Nothing Then
                                If InStr(reader, "XGauge") > 0 Then
                                    AlreadyInstalled = True
                                    Exit While
                                Else
                                    filecontents.Add(reader)
                                End If
                            End If
                        End While
                        FileClose(filenum)

                        ' perform restore from BackUp if we are in Delete mode.
                        If InstallMode = InstModes.Delete Then
                            ' Substring drops the trailing "cfg", so ...\panel.cfg gives
                            ' ...\panel.BackupXGaugeWizard.cfg, the same name the install branch
                            ' writes its backup to.
                            Dim backupConfig As String = AircraftPath(i1).Substring(0, AircraftPath(i1).Length - 3) & "BackupXGaugeWizard.cfg"
                            ' Panels with no backup file are left as they are.
                            If Dir(backupConfig, FileAttribute.Normal) <> "" Then
                                FileCopy(backupConfig, AircraftPath(i1))
                            End If
                        End If
                        '
                        ' Enforce rule not to do install if fewer than 10 lines in config file.
                        '
                        If filecontents.Count < 10 Then
                            ' Files too short to be a usable panel are routed through the same
                            ' flag as marked ones, so they are not edited and count among the
                            ' panels not updated.
                            AlreadyInstalled = True
                        End If

                        ' if X Gauge is not installed on this aircraft, then update the gauge.
                        If AlreadyInstalled = False And InstallMode <> InstModes.Delete Then
                            PanelsIns = PanelsIns + 1
                            Dim currentline As String = Nothing
                            ' lastFixedNum ends as the number on the last "WindowNN=" or "Fixed
                            ' WindowNN=" entry, and lastWinNum as the number on the last
                            ' [WindowNN] or [Fixed WindowNN] header.
                            Dim lastFixedNum As Integer = 0
                            Dim lastWinNum As Integer = 0
                            Dim linenumber As Integer = 0
                            ' cockpitnum becomes the 1-based line of the section that the new
                            ' gauge section is placed in front of; if it stays 0, no edit is
                            ' written for this file.
                            Dim cockpitnum As Integer = 0
                            ' windowlinenumbers and windowisFixed are parallel lists over the
                            ' WindowNN= entries in file order; allwinlinenumbers and allwinisFixed
                            ' do the same for the section headers.
                            Dim windowlinenumbers As New ArrayList
                            Dim windowisFixed As New ArrayList
                            Dim allwinlinenumbers As New ArrayList
                            Dim allwinisFixed As New ArrayList
                            ' cntfixedwindowsinc counts those entries one by one, and comparing it
                            ' with each entry's own number shows whether the numbering starts at
                            ' 00 or 01.
                            Dim cntfixedwindows As Integer = 0
                            Dim cntfixedwindowsinc As Integer = 0
                            Dim cntfixedwindowsLine As Integer = 0
                            Dim cntfixedwindowsAdjust As Integer = 0
                            ' Line of the window titles header, used as the insert point when the
                            ' file has no window entries.
                            Dim winTitle As Integer = 0

                            ' edit panel.cfg
                            For Each currentline In filecontents
                                ' Line numbers are 1-based while filecontents is 0-based, so
                                ' filecontents(n) is the line after line n and filecontents(n - 1)
                                ' is line n itself; the edits below rely on this.
                                linenumber = linenumber + 1

                                If currentline Is Nothing = False Or 1 = 1 Then
                                    ' Lines of 9 characters or fewer are skipped, which also keeps
                                    ' the fixed-offset Substring calls below inside the string.
                                    If currentline.Length > 9 Then

                                        ' get fixed panel line numbers.
                                        If currentline.Length > 14 AndAlso (UCase(currentline.Substring(0, 6)) = "FIXED " And currentline.Substring(14, 1) = "=") Then
                                            ' Matched "Fixed WindowNN=": a 12-character prefix,
                                            ' the two-digit number at index 12 and "=" at index
                                            ' 14.
                                            windowlinenumbers.Add(linenumber)
                                            windowisFixed.Add(True)
                                            lastFixedNum = Val(currentline.Substring(12, 2))
                                            cntfixedwindowsinc = cntfixedwindowsinc + 1
                                            ' Example: entries Window01 and Window02 give counts 1
                                            ' and 2, so the adjustment is 1+1-1 = 1 and then 2+1-2
                                            ' = 1. With Window00 and Window01 the number is always
                                            ' below the count, so it stays 0.
                                            If lastFixedNum >= cntfixedwindowsinc Then
                                                cntfixedwindowsLine = linenumber
                                                cntfixedwindowsAdjust = cntfixedwindowsinc + 1 - lastFixedNum
                                            End If
                                        End If

                                        ' get window panel line numbers.
                                        If UCase(currentline.Substring(0, 6)) = "WINDOW" And currentline.Substring(8, 1) = "=" Then
                                            ' Matched "WindowNN=": six letters, the number at
                                            ' index 6 and "=" at index 8.
                                            windowlinenumbers.Add(linenumber)
                                            windowisFixed.Add(False)
                                            lastFixedNum = Val(currentline.Substring(6, 2))
                                            cntfixedwindowsinc = cntfixedwindowsinc + 1
                                            If lastFixedNum >= cntfixedwindowsinc Then
                                                cntfixedwindowsLine = linenumber
                                                cntfixedwindowsAdjust = cntfixedwindowsinc + 1 - lastFixedNum
                                            End If
                                        End If

                                        ' validate existence of required lines
                                        If 1 = 1 Then
                                            ' "[WINDOW T" matches the window titles header.
                                            If UCase(currentline.Substring(0, 9)) = "[WINDOW T" Then
                                                winTitle = linenumber
                                            End If
                                            ' Append keeps the last [VCockpit header seen. In
                                            ' Insert mode only the first one counts, and only as a
                                            ' fallback, because a header whose number equals
                                            ' InsertNumber sets cockpitnum wherever it appears.
                                            If UCase(currentline.Substring(0, 9)) = "[VCOCKPIT" Then
                                                If InstallMode = InstModes.Append Then cockpitnum = linenumber
                                                If InstallMode = InstModes.Insert Then If cockpitnum < 1 Then cockpitnum = linenumber
                                            End If
                                            ' get fixed window panel line numbers.
                                            If currentline.Length > 15 AndAlso (UCase(currentline.Substring(0, 7)) = "[FIXED " And currentline.Substring(15, 1) = "]") Then
                                                ' Matched "[Fixed WindowNN]": a 13-character prefix,
                                                ' the number at index 13 and "]" at index 15.
                                                allwinlinenumbers.Add(linenumber)
                                                allwinisFixed.Add(True)
                                                lastWinNum = Val(currentline.Substring(13, 2))
                                                If InstallMode = InstModes.Insert Then
                                                    Dim winNum As Integer = InsertNumber
                                                    ' In Insert mode, the header numbered InsertNumber
                                                    ' becomes the insert point, so the new section goes
                                                    ' just above the window it displaces.
                                                    If Val(currentline.Substring(13, 2)) = winNum Then cockpitnum = linenumber
                                                End If
                                            End If
                                            ' get window panel line numbers.
                                            If (UCase(currentline.Substring(0, 7)) = "[WINDOW" And currentline.Substring(9, 1) = "]") Then
                                                ' Matched "[WindowNN]": the number at index 7 and
                                                ' "]" at index 9.
                                                allwinlinenumbers.Add(linenumber)
                                                allwinisFixed.Add(False)
                                                lastWinNum = Val(currentline.Substring(7, 2))
                                                If InstallMode = InstModes.Insert Then
                                                    Dim winNum As Integer = InsertNumber
                                                    If Val(currentline.Substring(7, 2)) = winNum Then cockpitnum = linenumber
                                                End If
                                            End If
                                        End If
                                    End If
                                End If
                            Next

                            ' insert window panel pointer.
                            If cockpitnum > 0 Then
                                ' A blank line goes in front of the target section. From here on,
                                ' each recorded line at or past cockpitnum is found at its own
                                ' line number as an index, while earlier ones still need the minus
                                ' one; the header renumbering below checks both positions for this
                                ' reason.
                                filecontents.Insert(cockpitnum - 1, "")
                                '
                                ' Now adjust any existing lines as necessary
                                '
                                ' -- start by adjust the panel number for all {"WINDOW Tttpp"}  ttt=title number, pp=panel number
                                Dim last_win As Integer = 0
                                Dim ary_number As Integer = 0
                                ' ary_number is where entry renumbering starts, and last_win is
                                ' the lowest header number to bump. In Append mode, or when the
                                ' last window number is below InsertNumber, both are one past the
                                ' last numbers; otherwise, in Insert mode, both are InsertNumber.
                                ' Example: inserting at 5 with lastWinNum 7 gives last_win 5, and
                                ' with lastWinNum 3 gives 4.
                                If InstallMode = InstModes.Append Or lastWinNum <= InsertNumber Then ary_number = lastFixedNum + 1
                                If InstallMode = InstModes.Insert And lastWinNum >= InsertNumber Then ary_number = InsertNumber
                                If InstallMode = InstModes.Append Or lastWinNum <= InsertNumber Then last_win = lastWinNum + 1
                                If InstallMode = InstModes.Insert And lastWinNum >= InsertNumber Then last_win = InsertNumber

                                ' -- now adjust the title for all {"[WINDOW Tttpp]"}  ttt=title number, pp=panel number
                                If allwinlinenumbers.Count > 0 And InstallMode = InstModes.Insert AndAlso lastWinNum >= InsertNumber Then
                                    ' Header renumbering runs only in Insert mode with a header at
                                    ' or past InsertNumber. Each header numbered last_win or above
                                    ' goes up by one and its whole line is rewritten, so
                                    ' [Window05] becomes [Window06] when last_win is 5. The loop
                                    ' starts at list index 1, so the first header found is never
                                    ' touched.
                                    For i4 As Integer = 1 To lastWinNum
                                        If i4 <= allwinlinenumbers.Count - 1 Then
                                            Dim winID As Integer = i4 + 1
                                            Dim winoff As Integer = 0
                                            ' winoff selects which of the two candidate positions
                                            ' holds the header, following the shift from the blank
                                            ' inserted at cockpitnum; the test looks for "Window"
                                            ' or "Fixed " with exact letter case.
                                            If filecontents(allwinlinenumbers(i4) - 1) Is Nothing = False Then
                                                If InStr(filecontents(allwinlinenumbers(i4)), "Window") > 0 Or InStr(filecontents(allwinlinenumbers(i4)), "Fixed ") > 0 Then
                                                    '  skip
                                                    winoff = 0
                                                Else
                                                    If InStr(filecontents(allwinlinenumbers(i4) - 1), "Window") > 0 Or InStr(filecontents(allwinlinenumbers(i4) - 1), "Fixed ") > 0 Then
                                                        winoff = 1
                                                    End If
                                                End If
                                            End If
                                            If filecontents(allwinlinenumbers(i4) - winoff).length >= 9 Then
                                                If allwinisFixed(i4) Then
                                                    winID = Val(filecontents(allwinlinenumbers(i4) - winoff).Substring(13, 2))
                                                Else
                                                    winID = Val(filecontents(allwinlinenumbers(i4) - winoff).Substring(7, 2))
                                                End If
                                                If winID >= last_win Then
                                                    winID = winID + 1
                                                    ' adjust this entry
                                                    If allwinisFixed(i4) Then
                                                        filecontents(allwinlinenumbers(i4) - winoff) = "[Fixed Window" & winID.ToString("00") & "]"
                                                    Else
                                                        filecontents(allwinlinenumbers(i4) - winoff) = "[Window" & winID.ToString("00") & "]"
                                                    End If
                                                End If
                                            End If
                                        End If
                                    Next
                                End If

                                ' -- now make adjustments for shifting the [windows] entries in the config file.
                                Dim fxwinadjust As Integer = 0
                                ' Same offset as during the scan, now taken from the final count
                                ' and final entry number; for example 1 when entries run from 01
                                ' without gaps.
                                If lastFixedNum >= cntfixedwindowsinc Then fxwinadjust = cntfixedwindowsinc + 1 - lastFixedNum
                                ' Insert mode with entries at or past InsertNumber moves each such
                                ' entry up one number, keeping everything from its "=" onward.
                                If windowlinenumbers.Count > 0 And InstallMode = InstModes.Insert AndAlso lastFixedNum >= InsertNumber Then
                                    ' filecontents(windowlinenumbers(i3)) is the line after entry
                                    ' i3, that is entry i3+1, which is why the type check uses
                                    ' windowisFixed(i3 + 1). Example: entries Window00 to
                                    ' Window07, InsertNumber 5 and no offset make i3 run from 4 to
                                    ' 6, rewriting Window05, 06 and 07 as Window06, 07 and 08 and
                                    ' freeing 05 for XGauge.
                                    For i3 As Integer = ary_number - 1 - fxwinadjust To lastFixedNum - 1 - fxwinadjust
                                        Dim windowentry As String = filecontents(windowlinenumbers(i3))
                                        Dim fxwinadjust2 As Boolean = False
                                        ' An empty line means the next entry is not directly
                                        ' below, so that entry is read from its own recorded line
                                        ' and written back there.
                                        If windowentry.Length < 1 Then
                                            fxwinadjust2 = True
                                            windowentry = filecontents(windowlinenumbers(i3 + 1) - 1)
                                        End If
                                        If i3 + 1 < windowisFixed.Count Then
                                            If windowisFixed(i3 + 1) Then
                                                ' Substring drops the old "Fixed WindowNN" or
                                                ' "WindowNN" prefix and keeps the "=" and the rest.
                                                windowentry = windowentry.Substring(14)
                                            Else
                                                windowentry = windowentry.Substring(8)
                                            End If
                                        Else
                                            windowentry = windowentry.Substring(8)
                                        End If
                                        ' The new number is the entry's list position plus one,
                                        ' raised further by the offset when numbering starts at
                                        ' 01.
                                        Dim winID As Integer = i3 + 2
                                        If fxwinadjust > 0 Then winID = winID + fxwinadjust
                                        If fxwinadjust2 Then
                                            If i3 + 1 < windowisFixed.Count Then
                                                If windowisFixed(i3 + 1) Then
                                                    filecontents(windowlinenumbers(i3 + 1) - 1) = "Fixed Window" & winID.ToString("00") & windowentry
                                                Else
                                                    filecontents(windowlinenumbers(i3 + 1) - 1) = "Window" & winID.ToString("00") & windowentry
                                                End If
                                            Else
                                                filecontents(windowlinenumbers(i3 + 1) - 1) = "Window" & winID.ToString("00") & windowentry
                                            End If
                                        Else
                                            If i3 + 1 < windowisFixed.Count Then
                                                If windowisFixed(i3 + 1) Then
                                                    filecontents(windowlinenumbers(i3)) = "Fixed Window" & winID.ToString("00") & windowentry
                                                Else
                                                    filecontents(windowlinenumbers(i3)) = "Window" & winID.ToString("00") & windowentry
                                                End If
                                            Else
                                                filecontents(windowlinenumbers(i3)) = "Window" & winID.ToString("00") & windowentry
                                            End If
                                        End If
                                    Next
                                End If

                                '
                                ' Now insert the [window] info...
                                '
                                ' insert [windows] entry "WindowNNN=XGauge"
                                Dim inswinloc As Integer = 0
                                ' inswinloc is a 0-based insert index: a 1-based line number used
                                ' as the index places the new entry just after that line, and the
                                ' same number minus one places it just before.
                                Dim inswinnum As Integer = InsertNumber
                                ' With no entries, the XGauge entry goes directly under the window
                                ' titles header, as number InsertNumber in Insert mode or 01 in
                                ' Append mode.
                                If windowlinenumbers Is Nothing Or windowlinenumbers.Count < 1 Then
                                    inswinloc = winTitle
                                    If InstallMode = InstModes.Insert Then inswinnum = InsertNumber
                                    If InstallMode = InstModes.Append Then inswinnum = 1
                                Else
                                    ' In Append mode, or in Insert mode at or past the last entry,
                                    ' the new entry goes after the last entry, numbered ary_number
                                    ' or InsertNumber. In Insert mode with later entries, it goes
                                    ' just before the entry at list index InsertNumber and takes
                                    ' number InsertNumber.
                                    If InstallMode = InstModes.Append Or lastFixedNum <= InsertNumber Then inswinloc = windowlinenumbers(windowlinenumbers.Count - 1)
                                    If InstallMode = InstModes.Insert And lastFixedNum > InsertNumber Then inswinloc = windowlinenumbers(InsertNumber) - 1
                                    If InstallMode = InstModes.Append Or lastFixedNum <= InsertNumber Then inswinnum = ary_number
                                    If InstallMode = InstModes.Insert And lastFixedNum = InsertNumber Then inswinloc = inswinloc - 1
                                    If InstallMode = InstModes.Insert Then inswinnum = InsertNumber
                                End If
                                ' Subtracting fxwinadjust moves the insert point up one line for
                                ' lists numbered from 01, matching the offset used when the
                                ' entries were renumbered.
                                filecontents.Insert(inswinloc - fxwinadjust, "Window" & inswinnum.ToString("00") & "=XGauge")
                                '
                                ' Add gauge window as new window info
                                '
                                filecontents.Insert(cockpitnum + 0, "")
                                ' The section header reuses the entry number, so "WindowNN=XGauge"
                                ' and [WindowNN] refer to each other.
                                last_win = inswinnum
                                ' These offsets assume the XGauge entry was just inserted above
                                ' cockpitnum, which pushed the earlier blank and the target header
                                ' down one place. The new section, framed by blank lines, ends up
                                ' directly above that blank and the target header.
                                filecontents.Insert(cockpitnum + 1, "[Window" & last_win.ToString("00") & "]")
                                filecontents.Insert(cockpitnum + 2, "size_mm=277,221")
                                filecontents.Insert(cockpitnum + 3, "position = 5")
                                filecontents.Insert(cockpitnum + 4, "Visible = 0")
                                filecontents.Insert(cockpitnum + 5, "ident = 14991")
                                filecontents.Insert(cockpitnum + 6, "")
                                ' The gauge is drawn at 0,0 with the same 277 by 221 size as the
                                ' window's size_mm, so it fills the window.
                                filecontents.Insert(cockpitnum + 7, "gauge00=XGauge!WeatherMap,0,0,277,221")
                                filecontents.Insert(cockpitnum + 8, "")
                                ' back up panel.cfg and write the new config
                                Dim backupXGaugeConfig As String = AircraftPath(i1).Substring(0, AircraftPath(i1).Length - 3) & "BackupXGaugeWizard.cfg"
                                ' The edited text is written to panel.XGaugeWizard.cfg first. Only
                                ' after that file is complete is the original copied to the backup
                                ' name and then overwritten, so a failed write leaves panel.cfg
                                ' untouched.
                                Dim editedXGaugeConfig As String = AircraftPath(i1).Substring(0, AircraftPath(i1).Length - 3) & "XGaugeWizard.cfg"
                                Dim filenum2 As Integer = FreeFile()
                                FileOpen(filenum2, editedXGaugeConfig, OpenMode.Output, OpenAccess.Write, OpenShare.Shared)
                                Dim nextline As String = Nothing
                                For Each nextline In filecontents
                                    ' PrintLine ends every line with a line break, including the
                                    ' last.
                                    PrintLine(filenum2, nextline)
                                Next
                                FileClose(filenum2)
                                FileCopy(AircraftPath(i1), backupXGaugeConfig)
                                FileCopy(editedXGaugeConfig, AircraftPath(i1))
                            End If

                            ' Final output messages to user.
                            txt_Title.Text = "Finished!"
                            ' This message is rebuilt after each edited panel. Paths found minus
                            ' PanelsIns is reported as panels not updated.
                            txt_detail.Text = "X Gauge has been installed into " & PanelsIns.ToString & " aicraft panels!"
                            If AircraftPath IsNot Nothing Then
                                If PanelsIns < AircraftPath.Length Then txt_detail.Text &= " " & (AircraftPath.Length - PanelsIns).ToString("0") & " aircraft panels were not updated (these are for non-flyable aircraft such as AI)."
                            End If
                            txt_detail.Text &= vbCrLf
                            txt_detail.Text &= vbCrLf
                            txt_detail.Text &= "Press Finish to quit this program.  You can now access X Gauge within your aircraft!"
                            btn_Next.Text = "Finish"
                        End If

                        ' Delete mode sets the same finished text for each panel, whether or not a
                        ' backup existed, so it is what shows once the loop ends.
                        If InstallMode = InstModes.Delete Then
                            txt_Title.Text = "Finished!"
                            txt_detail.Text = "X Gauge has been uninstalled from all aircraft panels!"
                            txt_detail.Text &= vbCrLf
                            txt_detail.Text &= vbCrLf
                            txt_detail.Text &= "Press Finish to quit this program."
                            btn_Next.Text = "Finish"
                        End If

                        ' finished !
                    Catch ex As Exception
                        ' error processing aircraft panel.cfg
                        MsgBox("Error modifying panel: " & AircraftPath(i1) & ": " & ex.Message & vbNewLine & "This panel could not be modified.  Normal operation will continue for other panels...", MsgBoxStyle.Exclamation)
                    End Try
                Next
                ' report results when nothing was installed
                If PanelsIns = 0 And InstallMode <> InstModes.Delete Then
                    ' Reached when no file was taken into the install branch outside Delete mode,
                    ' such as when every file was marked or too short.
                    txt_Title.Text = "Finished!"
                    txt_detail.Text = "There were no aircraft panels modified as X Gauge has already been installed to them all!  To reinstall the gauge, use the UNINSTALL mode first."
                    txt_detail.Text &= vbCrLf
                    txt_detail.Text &= vbCrLf
                    txt_detail.Text &= "Press Finish to quit this program."
                    btn_Next.Text = "Finish"
                    Return
                End If
            End If

        Catch ex As Exception
            txt_Title.Text = "ERROR!"
            txt_detail.Text = "Problem with installation X Gauge: " & ex.Message
            txt_detail.Text &= vbCrLf
            txt_detail.Text &= vbCrLf
            txt_detail.Text &= "Press Finish to quit this program."
            btn_Next.Text = "Finish"
        End Try
    End Sub

    ''' <summary>
    ''' Once a page has set Next to "Finish", the button closes the form; otherwise it advances the
    ''' page and runs it. The cap of 10 stops the counter from growing further, but Loadit acts only
    ''' on pages 1 to 6.
    ''' </summary>
    Private Sub btn_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Next.Click
        If btn_Next.Text = "Finish" Then
            Me.Close()
        Else
            ' update form action.
            If FormActionCounter < 10 Then
                FormActionCounter = FormActionCounter + 1
            End If

            ' update screen and do work as required.
            Loadit()
        End If
    End Sub

    Private Sub btn_Previous_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Previous.Click
        ' update form action.
        If FormActionCounter > 2 Then
            ' The floor of 2 means going back never reaches page 1 or the welcome text; from page
            ' 3, Previous reruns page 2's access check and file copies.
            FormActionCounter = FormActionCounter - 1
        End If
        ' Resetting the caption lets the user leave a page that ended in Finish; the mode controls
        ' are hidden again because only page 5 shows them.
        btn_Next.Text = "Next >"
        rb_Append.Visible = False
        rb_Insert.Visible = False
        rb_Uninstall.Visible = False
        cb_WindowNumber.Visible = False
        lbl_WindowNumber.Visible = False

        ' update screen and do work as required.
        Loadit()
    End Sub

    ''' <summary>
    ''' Dispatches the current page number to its action; 0 and values above 6 match no case and
    ''' leave the screen as it is.
    ''' </summary>
    Private Sub Loadit()
        ' update screen and do work as required.
        Select Case FormActionCounter
            Case 1
                Form_1_Action()
            Case 2
                Form_2_Action()
            Case 3
                Form_3_Action()
            Case 4
                Form_4_Action()
            Case 5
                Form_5_Action()
            Case 6
                Form_6_Action()
        End Select
    End Sub
End Class
