<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Configuration_Control
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents oc_AutomaticWeatherDownloads As System.Windows.Forms.CheckBox
    Friend WithEvents os_AutomaticDownloadInterval As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ol_AutomaticDownloadInterval As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents os_CAVOKCloudGeneration As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ol_CAVOKCloudGeneration As System.Windows.Forms.Label
    Friend WithEvents ol_NoDataCloudGeneration As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents os_NoDataCloudGeneration As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_CirrusCloudGeneration As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents os_CirrusCloudGeneration As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumCloudLayers As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumCloudLayers As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MinimumCloudTurbulence As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents os_MinimumCloudTurbulence As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumCloudTurbulence As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumCloudTurbulence As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumCloudIcing As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumCloudIcing As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MinimumCloudIcing As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents os_MinimumCloudIcing As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumWindTurbulence As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumWindTurbulence As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MinimumWindTurbulence As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents os_MinimumWindTurbulence As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumWindShear As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumWindShear As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MinimumWindShear As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents os_MinimumWindShear As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_MaximumSurfaceWind As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumSurfaceWind As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ol_MinimumVisibility As System.Windows.Forms.Label
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents ol_MaximumVisibility As System.Windows.Forms.Label
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents os_MinimumVisibility As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents os_MaximumVisibility As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents ol_DynamicRateofChange As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents os_DynamicRateofChange As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents btn_Cancel As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Apply As ZalneNorControls.DraroFenButton
    Friend WithEvents Btn_LoadDefaultOptions As ZalneNorControls.DraroFenButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents oc_CreateVirtualStations As System.Windows.Forms.CheckBox
    Friend WithEvents oc_EnhanceRouteCoverage As System.Windows.Forms.CheckBox
    Friend WithEvents oc_DepictHurricanes As System.Windows.Forms.CheckBox
    Friend WithEvents ol_WakeStrength As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents os_WakeStrength As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ol_MaximumUpperVisibility As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents os_MaximumUpperVisibility As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents oc_VATSIMoption As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ol_stratuscloudoccurrence As System.Windows.Forms.Label
    Friend WithEvents os_stratuscloudoccurrence As ZalneNorControls.DraroFenTrackBar
    Friend WithEvents GroupBox_XGraphics As System.Windows.Forms.GroupBox
    Friend WithEvents oc_SkyScapeStratus As System.Windows.Forms.CheckBox
    Friend WithEvents oc_EnableSkyScapeMode As System.Windows.Forms.CheckBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents lbl_xgraphics As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents oc_ForceHighPriority As System.Windows.Forms.CheckBox
    Friend WithEvents oc_DisableWindsAloft As System.Windows.Forms.CheckBox
    Friend WithEvents oc_WindSmoothing As System.Windows.Forms.CheckBox
    Friend WithEvents oc_VisGraduation As System.Windows.Forms.CheckBox
    Friend WithEvents oc_FogLayerSimulation As System.Windows.Forms.CheckBox
    Friend WithEvents oc_EnableWindShiftStabilization As CheckBox
End Class
