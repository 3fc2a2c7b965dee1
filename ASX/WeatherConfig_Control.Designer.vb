<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class WeatherConfig_Control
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

    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_StationInfo As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_METAR_String As System.Windows.Forms.TextBox
    Friend WithEvents cbo_ApplicationRge As System.Windows.Forms.ComboBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_Altimeter As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents txt_VisRange As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cbo_WindAlt As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txt_StationID As System.Windows.Forms.TextBox
    Friend WithEvents lbl_AirportName As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents lbl_PrecipStrength As System.Windows.Forms.Label
    Friend WithEvents lbl_PrecipType As System.Windows.Forms.Label
    Friend WithEvents cbo_PrecipStrength As System.Windows.Forms.ComboBox
    Friend WithEvents cbo_PrecipType As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents cbo_CloudAlt As System.Windows.Forms.ComboBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents txt_Time As System.Windows.Forms.TextBox
    Friend WithEvents lbl_Time As System.Windows.Forms.Label
    Friend WithEvents lbl_Date As System.Windows.Forms.Label
    Friend WithEvents cbo_Date As System.Windows.Forms.ComboBox
    Friend WithEvents btn_ApplyWeather As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Map As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Summary As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_EditCloudLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_AddCloudLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_DeleteCloudLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_DeleteWindLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_EditWindLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_AddWindLayer As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_CurrentWeather As ZalneNorControls.DraroFenButton
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btn_CancelMetar As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_SaveMetar As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_LoadMetar As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Download As ZalneNorControls.DraroFenButton
    Friend WithEvents lbl_WindDew As System.Windows.Forms.Label
    Friend WithEvents lbl_WindTemp As System.Windows.Forms.Label
    Friend WithEvents lbl_WindSpd As System.Windows.Forms.Label
    Friend WithEvents lbl_WindDir As System.Windows.Forms.Label
    Friend WithEvents lbl_WindShear As System.Windows.Forms.Label
    Friend WithEvents lbl_WindTurb As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudShear As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudTurb As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudType As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudCoverage As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudThickness As System.Windows.Forms.Label
    Friend WithEvents lbl_CloudIcing As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents lbl_globalprogress As System.Windows.Forms.Label
    Friend WithEvents btn_ParseMetar As ZalneNorControls.DraroFenButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cb_pressunits As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cb_visunits As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

    Private currStation As String '  Station ICAO code

    Private METAR_String As String
    Private METAR_DateTime As String
    Private METAR_Wind As String
    Private METAR_Visibility As String
    Private METAR_PrecipStrength As String
    Private METAR_Precipitation As String
    Private METAR_Obscuration As String
    Private METAR_CloudCover As String
    Private METAR_CloudBase As String
    Private METAR_Temp As String
    Private METAR_Dewpoint As String
    Private METAR_Pressure As String

    Private currStationData As WorldData.Station.StationStruct
    Private currWeatherData As WorldData.Weather.WeatherType

    Private bCloudSelectChanged As Boolean
    Private bWindSelectChanged As Boolean
    Private sDMSLat As String
    Private sDMSLong As String
    Private sElevFt As String
    Private sStationID As String
    Private sStationName As String
    Private metarStringUpdating As Boolean
    Private moduleLoading As Boolean

    Private RWLoading As Boolean    '  Flag to indicate that a RW station is being loaded

    ' True when station data is being edited
    Private bMetarEdit As Boolean

    ' True if station data being edited was loaded from a METAR file
    Private bFromMetarTxt As Boolean

    ' Number of meters in conversion units (FEET, NM, STATUTE MILES)
    Private metersConvVal As Double

    Private bHaveFog As Boolean

End Class
