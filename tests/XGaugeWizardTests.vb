Imports System.IO
Imports Utility

''' <summary>
''' Each test starts from the simulator folder the constructor builds, clicks the wizard through its
''' pages, and then reads the Baron panel back to check what the chosen mode wrote.
''' </summary>
Public Class XGaugeWizardTests

    Private ReadOnly sim As String
    ''' <summary>
    ''' Five titled windows, Window00 to Window04, each with its own section, then a [Vcockpit01]
    ''' section. The tests split this on CrLf and compare it line for line with panels and backups.
    ''' </summary>
    Private ReadOnly panelText As String = String.Join(vbCrLf, "[Window Titles]", "Window00=Main Panel", "Window01=Radio Stack", "Window02=GPS",
        "Window03=Throttle Quadrant", "Window04=Compass", "", "[Window00]", "size_mm=1024,768", "ident=MAIN_PANEL", "", "[Window01]", "ident=RADIO_STACK_PANEL",
        "", "[Window02]", "ident=GPS_PANEL", "", "[Window03]", "ident=THROTTLE_PANEL", "", "[Window04]", "ident=COMPASS_PANEL", "", "[Vcockpit01]", "size_mm=512,512")

    ''' <summary>A simulator folder: the C172 (both spellings of its panel file), a Baron, an AI aircraft with a short panel.</summary>
    Public Sub New()
        sim = Stand.NewFolder()
        Stand.WriteFile(Path.Combine(sim, "weather", "wxmapping.BIN"), {0})
        Stand.WriteFile(Path.Combine(sim, "wxstationlist.BIN"), {0})
        Directory.CreateDirectory(Path.Combine(sim, "Gauges"))
        ' Both paths point at one folder, so the gauge DLL is expected in sim/Gauges and the map
        ' images directly in sim.
        Stand.SetValue(Stand.XEngineKey, "FSPath", sim)
        Stand.SetValue(Stand.XEngineKey, "AppDataPath", sim)
        ' C172 gets its panel file under two spellings, yet RunWizard expects 3 aircraft panels in
        ' all (C172, Baron, AI), so C172 counts once.
        For Each panelFile In {"Airplanes/C172/Panel/panel.cfg", "Airplanes/C172/Panel/Panel.cfg", "Airplanes/Baron/panel/panel.cfg"}
            Stand.WriteFile(Path.Combine(sim, "SimObjects", panelFile), Text.Encoding.ASCII.GetBytes(panelText))
        Next
        ' This panel has a titles section with one window and no window sections; Append reports
        ' it as the one panel not updated.
        Stand.WriteFile(Path.Combine(sim, "SimObjects", "Airplanes/AI/panel/panel.cfg"), Text.Encoding.ASCII.GetBytes("[Window Titles]" & vbCrLf & "Window00=Main"))
        ' Page 2 copies the gauge files from beside the running program, here the test host.
        For Each beside In {"xgauge.DLL", "ASXMapBlank.jpg", "ASXMapReqInProg.jpg"}
            ' Overwriting lets every test's constructor copy the same files again.
            File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, beside), Path.Combine(Application.StartupPath, beside), True)
        Next
    End Sub

    ''' <summary>
    ''' Builds the path with a lowercase panel folder, then switches C172 to its Panel folder; for
    ''' example, Panel("Baron") reads Airplanes/Baron/panel/panel.cfg under SimObjects.
    ''' </summary>
    Private Function Panel(name As String) As String()
        Return File.ReadAllLines(Path.Combine(sim, "SimObjects", "Airplanes", name, "panel", "panel.cfg").Replace("C172/panel", "C172/Panel"))
    End Function

    ''' <summary>Clicks Next through the pages, choosing the mode (a radio button) and the window number on page 5.</summary>
    Private Function RunWizard(mode As String, Optional window As String = "5") As String
        Using wizard As New XGaugeWizard.WizardForm
            wizard.Show()
            For page = 1 To 6
                If page = 6 Then
                    UI.Find(Of RadioButton)(wizard, mode).Checked = True
                    Dim combo = UI.Find(Of ComboBox)(wizard, "cb_WindowNumber")
                    combo.SelectedIndex = combo.Items.IndexOf(window)
                End If
                UI.ClickOn(UI.Find(Of Control)(wizard, "btn_Next"))
                If page = 2 Then Assert.StartsWith("Gauge files copied", UI.Find(Of Control)(wizard, "txt_Title").Text)
                If page = 4 Then Assert.Contains("adjusting 3 aircraft panels", UI.Find(Of Control)(wizard, "txt_detail").Text)
            Next
            Return UI.Find(Of Control)(wizard, "txt_detail").Text
        End Using
    End Function

    <Fact>
    Public Sub Append_AddsTheWindowAfterTheLast_AndSkipsShortPanels()
        Dim detail = RunWizard("rb_Append")
        Assert.Contains("installed into 2 aicraft panels", detail)
        Assert.Contains("1 aircraft panels were not updated", detail)
        Dim lines = Panel("Baron")
        Assert.Equal("Window05=XGauge", lines(Array.IndexOf(lines, "Window04=Compass") + 1))
        Dim added = Array.IndexOf(lines, "[Window05]")
        ' The new section follows the last window section but comes before the Vcockpit section,
        ' rather than at the end of the file.
        Assert.True(added > Array.IndexOf(lines, "[Window04]") AndAlso added < Array.IndexOf(lines, "[Vcockpit01]"))
        Assert.Contains("gauge00=XGauge!WeatherMap,0,0,277,221", lines)
        Assert.True(File.Exists(Path.Combine(sim, "Gauges", "xgauge.DLL")))
        Assert.True(File.Exists(Path.Combine(sim, "ASXMapBlank.jpg")))
        ' The backup holds the panel exactly as it was before the wizard ran.
        Assert.Equal(panelText.Split({vbCrLf}, StringSplitOptions.None), File.ReadAllLines(Path.Combine(sim, "SimObjects/Airplanes/Baron/panel/panel.BackupXGaugeWizard.cfg")))

        ' A panel that already holds XGauge is left alone.
        detail = RunWizard("rb_Append")
        ' A second Append modifies nothing, and the Baron panel still matches the first run's
        ' result.
        Assert.Contains("no aircraft panels modified", detail)
        Assert.Equal(lines, Panel("Baron"))
    End Sub

    <Fact>
    Public Sub Insert_PutsXGaugeAtTheWindowAndRenumbersTheRest_AndUninstallRestores()
        ' Choosing "5" puts XGauge at Window04. Compass, formerly Window04, moves to Window05, and
        ' its section is renamed with its contents kept.
        RunWizard("rb_Insert", "5")
        Dim lines = Panel("Baron")
        Assert.Contains("Window04=XGauge", lines)
        Assert.Contains("Window05=Compass", lines)
        Assert.DoesNotContain("Window04=Compass", lines)
        Dim xgauge = Array.IndexOf(lines, "[Window04]")
        Assert.Equal("size_mm=277,221", lines(xgauge + 1))
        Assert.Equal("ident=COMPASS_PANEL", lines(Array.IndexOf(lines, "[Window05]") + 1))

        Dim detail = RunWizard("rb_Uninstall")
        Assert.Contains("uninstalled from all aircraft panels", detail)
        ' Uninstall restores the panel line for line to its text before the insert.
        Assert.Equal(panelText.Split({vbCrLf}, StringSplitOptions.None), Panel("Baron"))
    End Sub

    <Fact>
    Public Sub NoAirplanesFolder_GivesTheErrorPage()
        ' With SimObjects deleted, the second Next click already reaches the error page, and Next
        ' turns into Finish.
        Directory.Delete(Path.Combine(sim, "SimObjects"), True)
        Using wizard As New XGaugeWizard.WizardForm
            wizard.Show()
            UI.ClickOn(UI.Find(Of Control)(wizard, "btn_Next"))
            UI.ClickOn(UI.Find(Of Control)(wizard, "btn_Next"))
            Assert.Equal("Error", UI.Find(Of Control)(wizard, "txt_Title").Text)
            Assert.StartsWith("We were unable to locate your FS folder", UI.Find(Of Control)(wizard, "txt_detail").Text)
            Assert.Equal("Finish", UI.Find(Of Control)(wizard, "btn_Next").Text)
        End Using
    End Sub
End Class
