' Settings panel that copies weather-engine options from ASXEngine.ASXOptions into checkboxes and
' sliders, lets the user edit them, and writes them back. Update_Form reads each option by its
' string key into a control and shows each slider value in a label with a unit suffix.
' Apply_Action writes the same keys back and then calls SaveOptions. Every edit handler goes
' through Reset_Apply to enable the Apply button, and the Apply click disables it again after
' saving and asking Synthesis to refresh the weather. Cancel reloads the stored options over
' unsaved edits, and the defaults button replaces ASX.cfg with DefaultOptions.cfg before
' reloading.
Imports ZalneNorControls
Imports Utility

Partial Public Class Configuration_Control
  Inherits System.Windows.Forms.UserControl

  ''' <summary>
  ''' Builds the designer controls first, then turns on double-buffered, user-painted drawing for
  ''' the whole control.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'The InitializeComponent() call is required for Windows Forms designer support.
    InitializeComponent()

    ' AllPaintingInWmPaint together with DoubleBuffer paints into an off-screen buffer and skips
    ' the separate background erase, which reduces flicker when the many sliders and labels
    ' redraw. UpdateStyles applies the new style bits to the existing window.
    Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.DoubleBuffer Or ControlStyles.UserPaint, True)
    Me.UpdateStyles()

  End Sub

#Region "Option Interfacing"

#Region "Option Loading"

  ''' <summary>
  ''' Copies every stored option into its control. The key strings here must match the ones written
  ''' in Apply_Action, or a setting will not survive a save and reload. Called at load time, after
  ''' Cancel, and after default options are restored, each time right after ASXOptions.LoadOptions.
  ''' </summary>
  Public Sub Update_Form()

    ' CBool and CInt convert whatever Item returns. A stored value that cannot be converted makes
    ' them throw, which stops the load part-way and leaves the earlier controls updated and the
    ' later ones unchanged.
    Me.oc_AutomaticWeatherDownloads.Checked = CBool(ASXEngine.ASXOptions.Item("AutomaticDownloads"))      'Automatic weather downloads checkbox
    Me.oc_VATSIMoption.Checked = CBool(ASXEngine.ASXOptions.Item("VATSIMDownloads"))


    Me.oc_EnableWindShiftStabilization.Checked = CBool(ASXEngine.ASXOptions.Item("EnableWindShiftStabilization"))
    Me.oc_ForceHighPriority.Checked = CBool(ASXEngine.ASXOptions.Item("ForceHighPriority"))
    Me.oc_DisableWindsAloft.Checked = CBool(ASXEngine.ASXOptions.Item("DisableWindsAloft"))

    ' Each slider has a label that repeats its value with a unit. For example, a stored interval
    ' of 15 sets the slider to 15 and the label to "15 minutes". The same text is built again in
    ' the matching ValueChanged handler, so any change to a unit must be made in both places.
    Me.os_AutomaticDownloadInterval.Value = CInt(ASXEngine.ASXOptions.Item("AutomaticDownloadInterval"))                                                     'Automatic weather downloads updates
    Me.ol_AutomaticDownloadInterval.Text = Me.os_AutomaticDownloadInterval.Value.ToString + " minutes"


    Me.os_WakeStrength.Value = CInt(ASXEngine.ASXOptions.Item("WakeTurbulenceStrength"))
    Me.ol_WakeStrength.Text = Me.os_WakeStrength.Value.ToString + " %"
    Me.oc_DepictHurricanes.Checked = CBool(ASXEngine.ASXOptions.Item("DepictHurricanes"))
    Me.oc_CreateVirtualStations.Checked = CBool(ASXEngine.ASXOptions.Item("CreateVirtualStations"))
    Me.oc_EnhanceRouteCoverage.Checked = CBool(ASXEngine.ASXOptions.Item("EnhanceRouteCoverage"))

    Me.oc_EnableSkyScapeMode.Checked = CBool(ASXEngine.ASXOptions.Item("EnableSkyScapeMode"))
    Me.oc_SkyScapeStratus.Checked = CBool(ASXEngine.ASXOptions.Item("UseSkyScapeforStratus"))

    Me.os_CAVOKCloudGeneration.Value = CInt(ASXEngine.ASXOptions.Item("CAVOKCloudGenerationPercent"))            'CAVOK Cloud Generation Percent
    Me.ol_CAVOKCloudGeneration.Text = Me.os_CAVOKCloudGeneration.Value.ToString + " %"

    Me.os_NoDataCloudGeneration.Value = CInt(ASXEngine.ASXOptions.Item("NoDataCloudGenerationPercent"))          'NoData Cloud Generation Percent
    Me.ol_NoDataCloudGeneration.Text = Me.os_NoDataCloudGeneration.Value.ToString + " %"


    Me.os_CirrusCloudGeneration.Value = CInt(ASXEngine.ASXOptions.Item("CirrusCloudGenerationPercent"))
    Me.ol_CirrusCloudGeneration.Text = Me.os_CirrusCloudGeneration.Value.ToString + " %"

    Me.os_stratuscloudoccurrence.Value = CInt(ASXEngine.ASXOptions.Item("StratusCloudOccurrencePercent"))
    Me.ol_stratuscloudoccurrence.Text = Me.os_stratuscloudoccurrence.Value.ToString + " %"


    ' The layer count is shown as a bare number with no unit suffix. Its ValueChanged handler
    ' formats it the same way.
    Me.os_MaximumCloudLayers.Value = CInt(ASXEngine.ASXOptions.Item("MaximumCloudLayers"))
    Me.ol_MaximumCloudLayers.Text = Me.os_MaximumCloudLayers.Value.ToString

    Me.os_MinimumCloudTurbulence.Value = CInt(ASXEngine.ASXOptions.Item("MinimumCloudTurbulencePercent"))
    Me.ol_MinimumCloudTurbulence.Text = Me.os_MinimumCloudTurbulence.Value.ToString + " %"

    Me.os_MaximumCloudTurbulence.Value = CInt(ASXEngine.ASXOptions.Item("MaximumCloudTurbulencePercent"))
    Me.ol_MaximumCloudTurbulence.Text = Me.os_MaximumCloudTurbulence.Value.ToString + " %"

    Me.os_MinimumCloudIcing.Value = CInt(ASXEngine.ASXOptions.Item("MinimumCloudIcingPercent"))
    Me.ol_MinimumCloudIcing.Text = Me.os_MinimumCloudIcing.Value.ToString + " %"

    Me.os_MaximumCloudIcing.Value = CInt(ASXEngine.ASXOptions.Item("MaximumCloudIcingPercent"))
    Me.ol_MaximumCloudIcing.Text = Me.os_MaximumCloudIcing.Value.ToString + " %"

    Me.oc_FogLayerSimulation.Checked = CBool(ASXEngine.ASXOptions.Item("EnableFogLayerSimulation"))

    ' Wind speed is labelled in knots ("KT"), so a value of 25 displays as "25 KT".
    Me.os_MaximumSurfaceWind.Value = CInt(ASXEngine.ASXOptions.Item("MaximumSurfaceWindSpeed"))                'Maximum surface wind speed
    Me.ol_MaximumSurfaceWind.Text = Me.os_MaximumSurfaceWind.Value.ToString + " KT"                                            'Maximum surface wind speed

    Me.os_MinimumWindTurbulence.Value = CInt(ASXEngine.ASXOptions.Item("MinimumWindTurbulencePercent"))         'Minimum Wind Turbulence
    Me.ol_MinimumWindTurbulence.Text = Me.os_MinimumWindTurbulence.Value.ToString + " %"                                       'Minimum Wind Turbulence
    Me.os_MaximumWindTurbulence.Value = CInt(ASXEngine.ASXOptions.Item("MaximumWindTurbulencePercent"))         'Maximum Wind Turbulence
    Me.ol_MaximumWindTurbulence.Text = Me.os_MaximumWindTurbulence.Value.ToString + " %"                                       'Maximum Wind Turbulence

    Me.os_MinimumWindShear.Value = CInt(ASXEngine.ASXOptions.Item("MinimumWindShearPercent"))                   'Minimum Wind Shear
    Me.ol_MinimumWindShear.Text = Me.os_MinimumWindShear.Value.ToString + " %"
    Me.os_MaximumWindShear.Value = CInt(ASXEngine.ASXOptions.Item("MaximumWindShearPercent"))                   'Maximum Wind Shear
    Me.ol_MaximumWindShear.Text = Me.os_MaximumWindShear.Value.ToString + " %"                                                 'Maximum Wind Shear

    Me.oc_WindSmoothing.Checked = CBool(ASXEngine.ASXOptions.Item("EnableWindSmoothing"))

    ' The three visibility sliders are labelled in statute miles ("SM"). For example, 10 displays
    ' as "10 SM".
    Me.os_MinimumVisibility.Value = CInt(ASXEngine.ASXOptions.Item("MinimumVisibilitySM"))
    Me.ol_MinimumVisibility.Text = Me.os_MinimumVisibility.Value.ToString + " SM"
    Me.os_MaximumVisibility.Value = CInt(ASXEngine.ASXOptions.Item("MaximumVisibilitySM"))
    Me.ol_MaximumVisibility.Text = Me.os_MaximumVisibility.Value.ToString + " SM"
    Me.os_MaximumUpperVisibility.Value = CInt(ASXEngine.ASXOptions.Item("MaximumUpperVisibilitySM"))
    Me.ol_MaximumUpperVisibility.Text = Me.os_MaximumUpperVisibility.Value.ToString + " SM"
    ' The checkbox is always cleared rather than read from the stored options. This matches the
    ' constant False that Apply_Action writes under EnableVisibilityGraduation.
    Me.oc_VisGraduation.Checked = False ' Disabled! May 2020
    Me.os_DynamicRateofChange.Value = CInt(ASXEngine.ASXOptions.Item("DynamicRateofChangePercent"))
    Me.ol_DynamicRateofChange.Text = Me.os_DynamicRateofChange.Value.ToString + " %"


  End Sub

#End Region

#Region "Option Saving"

  ''' <summary>
  ''' Writes every control back to ASXOptions under the same keys that Update_Form reads, then saves
  ''' once. Checkboxes pass their Boolean Checked state and sliders pass their Value.
  ''' </summary>
  Private Sub Apply_Action()

    ASXEngine.ASXOptions.SetOption("AutomaticDownloads", Me.oc_AutomaticWeatherDownloads.Checked)                             'Automatic weather downloads checkbox
    ASXEngine.ASXOptions.SetOption("VATSIMDownloads", Me.oc_VATSIMoption.Checked)

    ASXEngine.ASXOptions.SetOption("EnableWindShiftStabilization", Me.oc_EnableWindShiftStabilization.Checked)
    ASXEngine.ASXOptions.SetOption("ForceHighPriority", Me.oc_ForceHighPriority.Checked)
    ASXEngine.ASXOptions.SetOption("DisableWindsAloft", Me.oc_DisableWindsAloft.Checked)

    ASXEngine.ASXOptions.SetOption("AutomaticDownloadInterval", Me.os_AutomaticDownloadInterval.Value)                       'Automatic weather downloads updates

    ASXEngine.ASXOptions.SetOption("WakeTurbulenceStrength", Me.os_WakeStrength.Value)
    ASXEngine.ASXOptions.SetOption("DepictHurricanes", Me.oc_DepictHurricanes.Checked)
    ASXEngine.ASXOptions.SetOption("CreateVirtualStations", Me.oc_CreateVirtualStations.Checked)
    ASXEngine.ASXOptions.SetOption("EnhanceRouteCoverage", Me.oc_EnhanceRouteCoverage.Checked)

    ASXEngine.ASXOptions.SetOption("EnableSkyScapeMode", Me.oc_EnableSkyScapeMode.Checked)
    ASXEngine.ASXOptions.SetOption("UseSkyScapeforStratus", Me.oc_SkyScapeStratus.Checked)

    ASXEngine.ASXOptions.SetOption("CAVOKCloudGenerationPercent", Me.os_CAVOKCloudGeneration.Value)
    ASXEngine.ASXOptions.SetOption("NoDataCloudGenerationPercent", Me.os_NoDataCloudGeneration.Value)
    ASXEngine.ASXOptions.SetOption("CirrusCloudGenerationPercent", Me.os_CirrusCloudGeneration.Value)
    ASXEngine.ASXOptions.SetOption("StratusCloudOccurrencePercent", Me.os_stratuscloudoccurrence.Value)


    ASXEngine.ASXOptions.SetOption("MaximumCloudLayers", Me.os_MaximumCloudLayers.Value)
    ASXEngine.ASXOptions.SetOption("MinimumCloudTurbulencePercent", Me.os_MinimumCloudTurbulence.Value)
    ASXEngine.ASXOptions.SetOption("MaximumCloudTurbulencePercent", Me.os_MaximumCloudTurbulence.Value)
    ASXEngine.ASXOptions.SetOption("MinimumCloudIcingPercent", Me.os_MinimumCloudIcing.Value)
    ASXEngine.ASXOptions.SetOption("MaximumCloudIcingPercent", Me.os_MaximumCloudIcing.Value)

    ASXEngine.ASXOptions.SetOption("EnableWindSmoothing", Me.oc_WindSmoothing.Checked)
    ' This key is always written as False, whatever the state of oc_VisGraduation. Update_Form
    ' never reads it back.
    ASXEngine.ASXOptions.SetOption("EnableVisibilityGraduation", False) ' Disabled! May 2020
    ASXEngine.ASXOptions.SetOption("EnableFogLayerSimulation", Me.oc_FogLayerSimulation.Checked)

    'save maximum surface wind speed
    ASXEngine.ASXOptions.SetOption("MaximumSurfaceWindSpeed", Me.os_MaximumSurfaceWind.Value)

    ASXEngine.ASXOptions.SetOption("MinimumWindTurbulencePercent", Me.os_MinimumWindTurbulence.Value)                        'Minimum Wind Turbulence
    ASXEngine.ASXOptions.SetOption("MaximumWindTurbulencePercent", Me.os_MaximumWindTurbulence.Value)                        'Maximum Wind Turbulence

    ASXEngine.ASXOptions.SetOption("MinimumWindShearPercent", Me.os_MinimumWindShear.Value)
    ASXEngine.ASXOptions.SetOption("MaximumWindShearPercent", Me.os_MaximumWindShear.Value)

    ASXEngine.ASXOptions.SetOption("MinimumVisibilitySM", Me.os_MinimumVisibility.Value)
    ASXEngine.ASXOptions.SetOption("MaximumVisibilitySM", Me.os_MaximumVisibility.Value)
    ASXEngine.ASXOptions.SetOption("MaximumUpperVisibilitySM", Me.os_MaximumUpperVisibility.Value)

    ASXEngine.ASXOptions.SetOption("DynamicRateofChangePercent", Me.os_DynamicRateofChange.Value)

    ' SaveOptions runs only after all SetOption calls, so the saved result holds the complete set
    ' of edits, not a partial one.
    ASXEngine.ASXOptions.SaveOptions()

  End Sub

#End Region

#Region "Option ValueChanged"

  ''' <summary>
  ''' Every slider handler below follows one pattern: it rebuilds the label from the control's own
  ''' Value, not from the value argument, and then enables Apply. The unit text must stay the same
  ''' as in Update_Form.
  ''' </summary>
  Private Sub os_AutomaticDownloadInterval_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_AutomaticDownloadInterval.ValueChanged

    Me.ol_AutomaticDownloadInterval.Text = Me.os_AutomaticDownloadInterval.Value.ToString + " minutes"
    Reset_Apply()
  End Sub
  Private Sub os_WakeStrength_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_WakeStrength.ValueChanged

    Me.ol_WakeStrength.Text = Me.os_WakeStrength.Value.ToString + " %"
    Reset_Apply()
  End Sub
  Private Sub os_CAVOKCloudGeneration_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_CAVOKCloudGeneration.ValueChanged

    Me.ol_CAVOKCloudGeneration.Text = Me.os_CAVOKCloudGeneration.Value.ToString + " %"
    Reset_Apply()
  End Sub
  Private Sub os_NoDataCloudGeneration_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_NoDataCloudGeneration.ValueChanged

    Me.ol_NoDataCloudGeneration.Text = Me.os_NoDataCloudGeneration.Value.ToString + " %"
    Reset_Apply()
  End Sub
  Private Sub os_CirrusCloudGeneration_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_CirrusCloudGeneration.ValueChanged

    Me.ol_CirrusCloudGeneration.Text = Me.os_CirrusCloudGeneration.Value.ToString + " %"
    Reset_Apply()
  End Sub
  Private Sub os_stratuscloudoccurrence_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_stratuscloudoccurrence.ValueChanged

    Me.ol_stratuscloudoccurrence.Text = Me.os_stratuscloudoccurrence.Value.ToString + " %"
    Reset_Apply()
  End Sub

  ''' <summary>
  ''' The layer count label is updated with no suffix, matching Update_Form.
  ''' </summary>
  Private Sub os_MaximumCloudLayers_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumCloudLayers.ValueChanged

    Me.ol_MaximumCloudLayers.Text = Me.os_MaximumCloudLayers.Value.ToString
    Reset_Apply()

  End Sub

  Private Sub os_MinimumCloudTurbulence_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MinimumCloudTurbulence.ValueChanged

    Me.ol_MinimumCloudTurbulence.Text = Me.os_MinimumCloudTurbulence.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumCloudTurbulence_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumCloudTurbulence.ValueChanged

    Me.ol_MaximumCloudTurbulence.Text = Me.os_MaximumCloudTurbulence.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MinimumCloudIcing_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MinimumCloudIcing.ValueChanged
    Me.ol_MinimumCloudIcing.Text = Me.os_MinimumCloudIcing.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumCloudIcing_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumCloudIcing.ValueChanged

    Me.ol_MaximumCloudIcing.Text = Me.os_MaximumCloudIcing.Value.ToString + " %"
    Reset_Apply()

  End Sub

  'Handle action to maximim surface wind speed
  Private Sub os_MaximumSurfaceWind_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumSurfaceWind.ValueChanged
    Me.ol_MaximumSurfaceWind.Text = Me.os_MaximumSurfaceWind.Value.ToString + " KT"
    Reset_Apply()
  End Sub

  Private Sub os_MinimumWindTurbulence_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MinimumWindTurbulence.ValueChanged

    Me.ol_MinimumWindTurbulence.Text = Me.os_MinimumWindTurbulence.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumWindTurbulence_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumWindTurbulence.ValueChanged

    Me.ol_MaximumWindTurbulence.Text = Me.os_MaximumWindTurbulence.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MinimumWindShear_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MinimumWindShear.ValueChanged

    Me.ol_MinimumWindShear.Text = Me.os_MinimumWindShear.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumWindShear_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumWindShear.ValueChanged

    Me.ol_MaximumWindShear.Text = Me.os_MaximumWindShear.Value.ToString + " %"
    Reset_Apply()

  End Sub

  Private Sub os_MinimumVisibility_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MinimumVisibility.ValueChanged

    Me.ol_MinimumVisibility.Text = Me.os_MinimumVisibility.Value.ToString + " SM"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumVisibility_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumVisibility.ValueChanged

    Me.ol_MaximumVisibility.Text = Me.os_MaximumVisibility.Value.ToString + " SM"
    Reset_Apply()

  End Sub

  Private Sub os_MaximumUpperVisibility_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_MaximumUpperVisibility.ValueChanged

    Me.ol_MaximumUpperVisibility.Text = Me.os_MaximumUpperVisibility.Value.ToString + " SM"
    Reset_Apply()

  End Sub

  Private Sub os_DynamicRateofChange_Changed(ByVal sender As Object, ByVal value As Decimal) Handles os_DynamicRateofChange.ValueChanged

    Me.ol_DynamicRateofChange.Text = Me.os_DynamicRateofChange.Value.ToString + " %"
    Reset_Apply()

  End Sub

#End Region

#Region "Other Control CheckedValueChanged"

  ''' <summary>
  ''' Changing any checkbox only marks the form as having unapplied edits. The new state is read
  ''' later, in Apply_Action.
  ''' </summary>
  Private Sub oc_AutomaticWeatherDownloads_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_AutomaticWeatherDownloads.CheckedChanged
    Reset_Apply()
  End Sub

#End Region

  ''' <summary>
  ''' The one place that enables Apply after an edit. Only btn_Apply_Click disables it again, so the
  ''' button stays enabled from the first edit until the next apply.
  ''' </summary>
  Private Sub Reset_Apply()
    Me.btn_Apply.Enabled = True
  End Sub

#End Region

#Region "Option Button Pressing"

  ''' <summary>
  ''' Replaces the active ASX.cfg with DefaultOptions.cfg, then reloads the options and the form. If
  ''' DefaultOptions.cfg is not found, Dir returns an empty string and the method does nothing, with
  ''' no message.
  ''' </summary>
  Private Sub Btn_LoadDefaultOptions_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Btn_LoadDefaultOptions.Click


    Dim originOption_Filepath As String
    Dim activeOption_Filepath As String
    Dim OriginOption_File As String
    Dim ActiveOption_File As String

    'Load the file path
    originOption_Filepath = FilesDB.Get_ASX_AppData_Folder()

    ' The default file and the active file are in the same application-data folder, so only the
    ' file names differ. The path returned by Get_ASX_AppData_Folder is joined directly to the
    ' names, so it must already end with a separator.
    activeOption_Filepath = originOption_Filepath


    'Check if DefaultOptions.cfg exists
    OriginOption_File = Dir(originOption_Filepath & "DefaultOptions.cfg", FileAttribute.Normal)

    'Copy the DefaultOptions.cfg file to the activeOption location if it exists
    If OriginOption_File <> "" Then

      ' Dir returns an empty string when ASX.cfg does not exist, which skips the delete when there
      ' is no current file.
      ActiveOption_File = Dir(activeOption_Filepath & "ASX.cfg", FileAttribute.Normal)

      'Kill existing ASX.cfg file
      If ActiveOption_File <> "" Then
        ' The existing ASX.cfg is deleted before the copy so that the copied defaults become the
        ' file's only content.
        Kill(activeOption_Filepath & "ASX.cfg")
      End If

      'Copy new ASX.cfg file based on default options
      FileCopy(originOption_Filepath & "DefaultOptions.cfg", activeOption_Filepath & "ASX.cfg")

      'Load options to the form
      ASXEngine.ASXOptions.LoadOptions()
      ' The form is refreshed only after LoadOptions has read the newly copied file, so the
      ' controls show the default values and not the previous ones.
      Me.Update_Form()

      ' The message is logged only when the defaults file existed and was copied.
      Logging.AddMessage("Default Options Loaded!", Logging.CategoryType.GeneralCategory, Nothing)

      'Enable Apply Button
      Me.btn_Apply.Enabled = True

    End If

  End Sub

  ''' <summary>
  ''' Discards unapplied edits by reloading the stored options and copying them into the controls
  ''' again.
  ''' </summary>
  Private Sub btn_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
    ASXEngine.ASXOptions.LoadOptions()
    Me.Update_Form()
  End Sub

  ''' <summary>
  ''' Saves first, then logs, disables Apply and refreshes the weather. Because of this order,
  ''' Synthesis.RefreshWx runs after the new options are already in ASXOptions and saved.
  ''' </summary>
  Private Sub btn_Apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_Apply.Click

    'Apply the options
    Apply_Action()
    Logging.AddMessage("Option changes saved!", Logging.CategoryType.GeneralCategory, Nothing)

    'Disable the Apply button
    Me.btn_Apply.Enabled = False

    'Refresh weather
    Synthesis.RefreshWx(False)

  End Sub

#End Region

  ''' <summary>
  ''' Like the other checkbox handlers, this one only enables Apply. The checkbox state is read when
  ''' Apply_Action runs.
  ''' </summary>
  Private Sub oc_SkyScapeStratus_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_SkyScapeStratus.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_EnableSkyScapeMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_EnableSkyScapeMode.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_EnhanceRouteCoverage_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_EnhanceRouteCoverage.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_CreateVirtualStations_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_CreateVirtualStations.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_DepictHurricanes_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_DepictHurricanes.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_VATSIMoption_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles oc_VATSIMoption.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_ForceHighPriority_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_ForceHighPriority.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_DisableWindsAloft_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_DisableWindsAloft.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_WindSmoothing_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_WindSmoothing.CheckedChanged
    Reset_Apply()
  End Sub

  ''' <summary>
  ''' Toggling this checkbox still enables Apply, even though Apply_Action writes a fixed False for
  ''' this setting instead of reading the checkbox.
  ''' </summary>
  Private Sub oc_VisGraduation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_VisGraduation.CheckedChanged
    Reset_Apply()
  End Sub

  Private Sub oc_FogLayerSimulation_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_FogLayerSimulation.CheckedChanged
    Reset_Apply()
  End Sub
  Private Sub oc_EnableWindShiftStabilization_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles oc_EnableWindShiftStabilization.CheckedChanged
    Reset_Apply()
  End Sub
  Private Sub Configuration_Control_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

  End Sub

  ''' <summary>
  ''' Handles the tooltip's owner-draw event using the standard background, border and text
  ''' painting. The text is drawn last so the background does not cover it.
  ''' </summary>
  Private Sub ToolTip1_Draw(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DrawToolTipEventArgs) Handles ToolTip1.Draw
    e.DrawBackground()
    e.DrawBorder()
    e.DrawText()
  End Sub
End Class
