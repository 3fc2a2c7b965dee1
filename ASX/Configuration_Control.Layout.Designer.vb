Partial Class Configuration_Control
    Inherits System.Windows.Forms.UserControl

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Configuration_Control))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.oc_AutomaticWeatherDownloads = New System.Windows.Forms.CheckBox
        Me.os_AutomaticDownloadInterval = New ZalneNorControls.DraroFenTrackBar
        Me.Label2 = New System.Windows.Forms.Label
        Me.ol_AutomaticDownloadInterval = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.os_CAVOKCloudGeneration = New ZalneNorControls.DraroFenTrackBar
        Me.Label3 = New System.Windows.Forms.Label
        Me.ol_CAVOKCloudGeneration = New System.Windows.Forms.Label
        Me.ol_NoDataCloudGeneration = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.os_NoDataCloudGeneration = New ZalneNorControls.DraroFenTrackBar
        Me.ol_CirrusCloudGeneration = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.os_CirrusCloudGeneration = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumCloudLayers = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.os_MaximumCloudLayers = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MinimumCloudTurbulence = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.os_MinimumCloudTurbulence = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumCloudTurbulence = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.os_MaximumCloudTurbulence = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumCloudIcing = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.os_MaximumCloudIcing = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MinimumCloudIcing = New System.Windows.Forms.Label
        Me.Label28 = New System.Windows.Forms.Label
        Me.Label29 = New System.Windows.Forms.Label
        Me.os_MinimumCloudIcing = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumWindTurbulence = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.Label32 = New System.Windows.Forms.Label
        Me.os_MaximumWindTurbulence = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MinimumWindTurbulence = New System.Windows.Forms.Label
        Me.Label34 = New System.Windows.Forms.Label
        Me.Label35 = New System.Windows.Forms.Label
        Me.os_MinimumWindTurbulence = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumWindShear = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.os_MaximumWindShear = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MinimumWindShear = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.os_MinimumWindShear = New ZalneNorControls.DraroFenTrackBar
        Me.ol_MaximumSurfaceWind = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.os_MaximumSurfaceWind = New ZalneNorControls.DraroFenTrackBar
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.oc_EnableWindShiftStabilization = New System.Windows.Forms.CheckBox
        Me.oc_WindSmoothing = New System.Windows.Forms.CheckBox
        Me.oc_DisableWindsAloft = New System.Windows.Forms.CheckBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.oc_VisGraduation = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.ol_MaximumUpperVisibility = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.os_MaximumUpperVisibility = New ZalneNorControls.DraroFenTrackBar
        Me.Label15 = New System.Windows.Forms.Label
        Me.ol_MinimumVisibility = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.ol_MaximumVisibility = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.os_MinimumVisibility = New ZalneNorControls.DraroFenTrackBar
        Me.os_MaximumVisibility = New ZalneNorControls.DraroFenTrackBar
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.oc_FogLayerSimulation = New System.Windows.Forms.CheckBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.ol_stratuscloudoccurrence = New System.Windows.Forms.Label
        Me.os_stratuscloudoccurrence = New ZalneNorControls.DraroFenTrackBar
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.oc_ForceHighPriority = New System.Windows.Forms.CheckBox
        Me.oc_VATSIMoption = New System.Windows.Forms.CheckBox
        Me.ol_DynamicRateofChange = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.os_DynamicRateofChange = New ZalneNorControls.DraroFenTrackBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_Cancel = New ZalneNorControls.DraroFenButton
        Me.btn_Apply = New ZalneNorControls.DraroFenButton
        Me.Btn_LoadDefaultOptions = New ZalneNorControls.DraroFenButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.oc_CreateVirtualStations = New System.Windows.Forms.CheckBox
        Me.oc_EnhanceRouteCoverage = New System.Windows.Forms.CheckBox
        Me.oc_DepictHurricanes = New System.Windows.Forms.CheckBox
        Me.ol_WakeStrength = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.os_WakeStrength = New ZalneNorControls.DraroFenTrackBar
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.Label33 = New System.Windows.Forms.Label
        Me.GroupBox_XGraphics = New System.Windows.Forms.GroupBox
        Me.lbl_xgraphics = New System.Windows.Forms.Label
        Me.oc_SkyScapeStratus = New System.Windows.Forms.CheckBox
        Me.oc_EnableSkyScapeMode = New System.Windows.Forms.CheckBox
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox_XGraphics.SuspendLayout()
        Me.SuspendLayout()
        '
        'oc_AutomaticWeatherDownloads
        '
        Me.oc_AutomaticWeatherDownloads.AutoSize = True
        Me.oc_AutomaticWeatherDownloads.BackColor = System.Drawing.Color.Transparent
        Me.oc_AutomaticWeatherDownloads.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_AutomaticWeatherDownloads.Location = New System.Drawing.Point(16, 17)
        Me.oc_AutomaticWeatherDownloads.Name = "oc_AutomaticWeatherDownloads"
        Me.oc_AutomaticWeatherDownloads.Size = New System.Drawing.Size(176, 18)
        Me.oc_AutomaticWeatherDownloads.TabIndex = 1
        Me.oc_AutomaticWeatherDownloads.Text = "Automatic Weather Downloads"
        Me.ToolTip1.SetToolTip(Me.oc_AutomaticWeatherDownloads, "When checked, global weather will be downloaded from our servers at regular inter" & _
                "vals")
        Me.oc_AutomaticWeatherDownloads.UseVisualStyleBackColor = False
        '
        'os_AutomaticDownloadInterval
        '
        Me.os_AutomaticDownloadInterval.BackColor = System.Drawing.Color.Transparent
        Me.os_AutomaticDownloadInterval.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_AutomaticDownloadInterval.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_AutomaticDownloadInterval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_AutomaticDownloadInterval.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_AutomaticDownloadInterval.IndentHeight = 6
        Me.os_AutomaticDownloadInterval.IndentWidth = 6
        Me.os_AutomaticDownloadInterval.LargeChange = 2
        Me.os_AutomaticDownloadInterval.Location = New System.Drawing.Point(6, 86)
        Me.os_AutomaticDownloadInterval.Maximum = 30
        Me.os_AutomaticDownloadInterval.Minimum = 5
        Me.os_AutomaticDownloadInterval.Name = "os_AutomaticDownloadInterval"
        Me.os_AutomaticDownloadInterval.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_AutomaticDownloadInterval.Size = New System.Drawing.Size(195, 46)
        Me.os_AutomaticDownloadInterval.SmallChange = 1
        Me.os_AutomaticDownloadInterval.TabIndex = 3
        Me.os_AutomaticDownloadInterval.Text = "DraroFenTrackBar1"
        Me.os_AutomaticDownloadInterval.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_AutomaticDownloadInterval.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_AutomaticDownloadInterval.TickFrequency = 5
        Me.os_AutomaticDownloadInterval.TickHeight = 4
        Me.os_AutomaticDownloadInterval.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_AutomaticDownloadInterval, "Changes the frequency of new weather downloads")
        Me.os_AutomaticDownloadInterval.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_AutomaticDownloadInterval.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_AutomaticDownloadInterval.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_AutomaticDownloadInterval.TrackLineHeight = 3
        Me.os_AutomaticDownloadInterval.Value = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 78)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 14)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Download Interval"
        '
        'ol_AutomaticDownloadInterval
        '
        Me.ol_AutomaticDownloadInterval.AutoSize = True
        Me.ol_AutomaticDownloadInterval.BackColor = System.Drawing.Color.Transparent
        Me.ol_AutomaticDownloadInterval.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_AutomaticDownloadInterval.Location = New System.Drawing.Point(139, 78)
        Me.ol_AutomaticDownloadInterval.Name = "ol_AutomaticDownloadInterval"
        Me.ol_AutomaticDownloadInterval.Size = New System.Drawing.Size(53, 14)
        Me.ol_AutomaticDownloadInterval.TabIndex = 5
        Me.ol_AutomaticDownloadInterval.Text = "0 minutes"
        Me.ol_AutomaticDownloadInterval.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(8, 274)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(131, 14)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "CAVOK Cloud Generation"
        '
        'os_CAVOKCloudGeneration
        '
        Me.os_CAVOKCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.os_CAVOKCloudGeneration.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_CAVOKCloudGeneration.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_CAVOKCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_CAVOKCloudGeneration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_CAVOKCloudGeneration.IndentHeight = 6
        Me.os_CAVOKCloudGeneration.IndentWidth = 6
        Me.os_CAVOKCloudGeneration.LargeChange = 2
        Me.os_CAVOKCloudGeneration.Location = New System.Drawing.Point(6, 282)
        Me.os_CAVOKCloudGeneration.Maximum = 100
        Me.os_CAVOKCloudGeneration.Minimum = 0
        Me.os_CAVOKCloudGeneration.Name = "os_CAVOKCloudGeneration"
        Me.os_CAVOKCloudGeneration.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_CAVOKCloudGeneration.Size = New System.Drawing.Size(195, 46)
        Me.os_CAVOKCloudGeneration.SmallChange = 1
        Me.os_CAVOKCloudGeneration.TabIndex = 9
        Me.os_CAVOKCloudGeneration.Text = "DraroFenTrackBar1"
        Me.os_CAVOKCloudGeneration.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_CAVOKCloudGeneration.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_CAVOKCloudGeneration.TickFrequency = 25
        Me.os_CAVOKCloudGeneration.TickHeight = 4
        Me.os_CAVOKCloudGeneration.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_CAVOKCloudGeneration, "Sets the overall amount of fair-weather clouds that will be generated when a stat" & _
                "ion reports CAVOK (Ceiling and Visibility OK)")
        Me.os_CAVOKCloudGeneration.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_CAVOKCloudGeneration.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_CAVOKCloudGeneration.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_CAVOKCloudGeneration.TrackLineHeight = 3
        Me.os_CAVOKCloudGeneration.Value = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(18, 310)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 14)
        Me.Label3.TabIndex = 11
        '
        'ol_CAVOKCloudGeneration
        '
        Me.ol_CAVOKCloudGeneration.AutoSize = True
        Me.ol_CAVOKCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.ol_CAVOKCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_CAVOKCloudGeneration.Location = New System.Drawing.Point(170, 274)
        Me.ol_CAVOKCloudGeneration.Name = "ol_CAVOKCloudGeneration"
        Me.ol_CAVOKCloudGeneration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_CAVOKCloudGeneration.Size = New System.Drawing.Size(26, 14)
        Me.ol_CAVOKCloudGeneration.TabIndex = 12
        Me.ol_CAVOKCloudGeneration.Text = "0 %"
        Me.ol_CAVOKCloudGeneration.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'ol_NoDataCloudGeneration
        '
        Me.ol_NoDataCloudGeneration.AutoSize = True
        Me.ol_NoDataCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.ol_NoDataCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_NoDataCloudGeneration.Location = New System.Drawing.Point(170, 326)
        Me.ol_NoDataCloudGeneration.Name = "ol_NoDataCloudGeneration"
        Me.ol_NoDataCloudGeneration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_NoDataCloudGeneration.Size = New System.Drawing.Size(26, 14)
        Me.ol_NoDataCloudGeneration.TabIndex = 16
        Me.ol_NoDataCloudGeneration.Text = "0 %"
        Me.ol_NoDataCloudGeneration.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(18, 362)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(0, 14)
        Me.Label7.TabIndex = 15
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(8, 326)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(131, 14)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "No Data Cloud Generation"
        '
        'os_NoDataCloudGeneration
        '
        Me.os_NoDataCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.os_NoDataCloudGeneration.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_NoDataCloudGeneration.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_NoDataCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_NoDataCloudGeneration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_NoDataCloudGeneration.IndentHeight = 6
        Me.os_NoDataCloudGeneration.IndentWidth = 6
        Me.os_NoDataCloudGeneration.LargeChange = 2
        Me.os_NoDataCloudGeneration.Location = New System.Drawing.Point(6, 334)
        Me.os_NoDataCloudGeneration.Maximum = 100
        Me.os_NoDataCloudGeneration.Minimum = 0
        Me.os_NoDataCloudGeneration.Name = "os_NoDataCloudGeneration"
        Me.os_NoDataCloudGeneration.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_NoDataCloudGeneration.Size = New System.Drawing.Size(195, 46)
        Me.os_NoDataCloudGeneration.SmallChange = 1
        Me.os_NoDataCloudGeneration.TabIndex = 13
        Me.os_NoDataCloudGeneration.Text = "DraroFenTrackBar2"
        Me.os_NoDataCloudGeneration.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_NoDataCloudGeneration.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_NoDataCloudGeneration.TickFrequency = 25
        Me.os_NoDataCloudGeneration.TickHeight = 4
        Me.os_NoDataCloudGeneration.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_NoDataCloudGeneration, "Sets the overall amount of fair-weather cloud layers to be generated when a stati" & _
                "on is not capable of reporting cloud layers")
        Me.os_NoDataCloudGeneration.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_NoDataCloudGeneration.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_NoDataCloudGeneration.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_NoDataCloudGeneration.TrackLineHeight = 3
        Me.os_NoDataCloudGeneration.Value = 5
        '
        'ol_CirrusCloudGeneration
        '
        Me.ol_CirrusCloudGeneration.AutoSize = True
        Me.ol_CirrusCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.ol_CirrusCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_CirrusCloudGeneration.Location = New System.Drawing.Point(170, 378)
        Me.ol_CirrusCloudGeneration.Name = "ol_CirrusCloudGeneration"
        Me.ol_CirrusCloudGeneration.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_CirrusCloudGeneration.Size = New System.Drawing.Size(26, 14)
        Me.ol_CirrusCloudGeneration.TabIndex = 24
        Me.ol_CirrusCloudGeneration.Text = "0 %"
        Me.ol_CirrusCloudGeneration.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(18, 414)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(0, 14)
        Me.Label13.TabIndex = 23
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(8, 378)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(122, 14)
        Me.Label14.TabIndex = 22
        Me.Label14.Text = "Cirrus Cloud Generation"
        '
        'os_CirrusCloudGeneration
        '
        Me.os_CirrusCloudGeneration.BackColor = System.Drawing.Color.Transparent
        Me.os_CirrusCloudGeneration.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_CirrusCloudGeneration.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_CirrusCloudGeneration.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_CirrusCloudGeneration.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_CirrusCloudGeneration.IndentHeight = 6
        Me.os_CirrusCloudGeneration.IndentWidth = 6
        Me.os_CirrusCloudGeneration.LargeChange = 2
        Me.os_CirrusCloudGeneration.Location = New System.Drawing.Point(6, 386)
        Me.os_CirrusCloudGeneration.Maximum = 100
        Me.os_CirrusCloudGeneration.Minimum = 0
        Me.os_CirrusCloudGeneration.Name = "os_CirrusCloudGeneration"
        Me.os_CirrusCloudGeneration.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_CirrusCloudGeneration.Size = New System.Drawing.Size(195, 46)
        Me.os_CirrusCloudGeneration.SmallChange = 1
        Me.os_CirrusCloudGeneration.TabIndex = 21
        Me.os_CirrusCloudGeneration.Text = "DraroFenTrackBar4"
        Me.os_CirrusCloudGeneration.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_CirrusCloudGeneration.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_CirrusCloudGeneration.TickFrequency = 25
        Me.os_CirrusCloudGeneration.TickHeight = 4
        Me.os_CirrusCloudGeneration.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_CirrusCloudGeneration, "Sets the overall amount of cirrus (high level) clouds to be generated")
        Me.os_CirrusCloudGeneration.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_CirrusCloudGeneration.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_CirrusCloudGeneration.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_CirrusCloudGeneration.TrackLineHeight = 3
        Me.os_CirrusCloudGeneration.Value = 5
        '
        'ol_MaximumCloudLayers
        '
        Me.ol_MaximumCloudLayers.AutoSize = True
        Me.ol_MaximumCloudLayers.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumCloudLayers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumCloudLayers.Location = New System.Drawing.Point(183, 14)
        Me.ol_MaximumCloudLayers.Name = "ol_MaximumCloudLayers"
        Me.ol_MaximumCloudLayers.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumCloudLayers.Size = New System.Drawing.Size(13, 14)
        Me.ol_MaximumCloudLayers.TabIndex = 32
        Me.ol_MaximumCloudLayers.Text = "0"
        Me.ol_MaximumCloudLayers.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(18, 50)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(0, 14)
        Me.Label16.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(8, 14)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 14)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "Maximum Cloud Layers"
        '
        'os_MaximumCloudLayers
        '
        Me.os_MaximumCloudLayers.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumCloudLayers.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumCloudLayers.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumCloudLayers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumCloudLayers.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumCloudLayers.IndentHeight = 6
        Me.os_MaximumCloudLayers.IndentWidth = 6
        Me.os_MaximumCloudLayers.LargeChange = 2
        Me.os_MaximumCloudLayers.Location = New System.Drawing.Point(6, 22)
        Me.os_MaximumCloudLayers.Maximum = 20
        Me.os_MaximumCloudLayers.Minimum = 0
        Me.os_MaximumCloudLayers.Name = "os_MaximumCloudLayers"
        Me.os_MaximumCloudLayers.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumCloudLayers.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumCloudLayers.SmallChange = 1
        Me.os_MaximumCloudLayers.TabIndex = 29
        Me.os_MaximumCloudLayers.Text = "DraroFenTrackBar5"
        Me.os_MaximumCloudLayers.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumCloudLayers.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumCloudLayers.TickFrequency = 5
        Me.os_MaximumCloudLayers.TickHeight = 4
        Me.os_MaximumCloudLayers.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumCloudLayers, "Sets maximum possible cloud layers generated by ASX - can significantly affect pe" & _
                "rformance!")
        Me.os_MaximumCloudLayers.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumCloudLayers.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumCloudLayers.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumCloudLayers.TrackLineHeight = 3
        Me.os_MaximumCloudLayers.Value = 5
        '
        'ol_MinimumCloudTurbulence
        '
        Me.ol_MinimumCloudTurbulence.AutoSize = True
        Me.ol_MinimumCloudTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.ol_MinimumCloudTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MinimumCloudTurbulence.Location = New System.Drawing.Point(170, 64)
        Me.ol_MinimumCloudTurbulence.Name = "ol_MinimumCloudTurbulence"
        Me.ol_MinimumCloudTurbulence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MinimumCloudTurbulence.Size = New System.Drawing.Size(26, 14)
        Me.ol_MinimumCloudTurbulence.TabIndex = 36
        Me.ol_MinimumCloudTurbulence.Text = "0 %"
        Me.ol_MinimumCloudTurbulence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(18, 100)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(0, 14)
        Me.Label19.TabIndex = 35
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 64)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(134, 14)
        Me.Label20.TabIndex = 34
        Me.Label20.Text = "Minimum Cloud Turbulence"
        '
        'os_MinimumCloudTurbulence
        '
        Me.os_MinimumCloudTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.os_MinimumCloudTurbulence.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MinimumCloudTurbulence.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MinimumCloudTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MinimumCloudTurbulence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MinimumCloudTurbulence.IndentHeight = 6
        Me.os_MinimumCloudTurbulence.IndentWidth = 6
        Me.os_MinimumCloudTurbulence.LargeChange = 2
        Me.os_MinimumCloudTurbulence.Location = New System.Drawing.Point(6, 72)
        Me.os_MinimumCloudTurbulence.Maximum = 100
        Me.os_MinimumCloudTurbulence.Minimum = 0
        Me.os_MinimumCloudTurbulence.Name = "os_MinimumCloudTurbulence"
        Me.os_MinimumCloudTurbulence.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MinimumCloudTurbulence.Size = New System.Drawing.Size(195, 46)
        Me.os_MinimumCloudTurbulence.SmallChange = 1
        Me.os_MinimumCloudTurbulence.TabIndex = 33
        Me.os_MinimumCloudTurbulence.Text = "DraroFenTrackBar6"
        Me.os_MinimumCloudTurbulence.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MinimumCloudTurbulence.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MinimumCloudTurbulence.TickFrequency = 25
        Me.os_MinimumCloudTurbulence.TickHeight = 4
        Me.os_MinimumCloudTurbulence.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MinimumCloudTurbulence, "Sets the minimum level of turbulence within clouds")
        Me.os_MinimumCloudTurbulence.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MinimumCloudTurbulence.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MinimumCloudTurbulence.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MinimumCloudTurbulence.TrackLineHeight = 3
        Me.os_MinimumCloudTurbulence.Value = 5
        '
        'ol_MaximumCloudTurbulence
        '
        Me.ol_MaximumCloudTurbulence.AutoSize = True
        Me.ol_MaximumCloudTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumCloudTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumCloudTurbulence.Location = New System.Drawing.Point(170, 116)
        Me.ol_MaximumCloudTurbulence.Name = "ol_MaximumCloudTurbulence"
        Me.ol_MaximumCloudTurbulence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumCloudTurbulence.Size = New System.Drawing.Size(26, 14)
        Me.ol_MaximumCloudTurbulence.TabIndex = 40
        Me.ol_MaximumCloudTurbulence.Text = "0 %"
        Me.ol_MaximumCloudTurbulence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(18, 152)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(0, 14)
        Me.Label22.TabIndex = 39
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.Location = New System.Drawing.Point(8, 116)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(138, 14)
        Me.Label23.TabIndex = 38
        Me.Label23.Text = "Maximum Cloud Turbulence"
        '
        'os_MaximumCloudTurbulence
        '
        Me.os_MaximumCloudTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumCloudTurbulence.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumCloudTurbulence.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumCloudTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumCloudTurbulence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumCloudTurbulence.IndentHeight = 6
        Me.os_MaximumCloudTurbulence.IndentWidth = 6
        Me.os_MaximumCloudTurbulence.LargeChange = 2
        Me.os_MaximumCloudTurbulence.Location = New System.Drawing.Point(6, 124)
        Me.os_MaximumCloudTurbulence.Maximum = 100
        Me.os_MaximumCloudTurbulence.Minimum = 0
        Me.os_MaximumCloudTurbulence.Name = "os_MaximumCloudTurbulence"
        Me.os_MaximumCloudTurbulence.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumCloudTurbulence.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumCloudTurbulence.SmallChange = 1
        Me.os_MaximumCloudTurbulence.TabIndex = 37
        Me.os_MaximumCloudTurbulence.Text = "DraroFenTrackBar7"
        Me.os_MaximumCloudTurbulence.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumCloudTurbulence.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumCloudTurbulence.TickFrequency = 25
        Me.os_MaximumCloudTurbulence.TickHeight = 4
        Me.os_MaximumCloudTurbulence.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumCloudTurbulence, "Sets the maximum level of turbulence within clouds")
        Me.os_MaximumCloudTurbulence.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumCloudTurbulence.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumCloudTurbulence.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumCloudTurbulence.TrackLineHeight = 3
        Me.os_MaximumCloudTurbulence.Value = 5
        '
        'ol_MaximumCloudIcing
        '
        Me.ol_MaximumCloudIcing.AutoSize = True
        Me.ol_MaximumCloudIcing.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumCloudIcing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumCloudIcing.Location = New System.Drawing.Point(170, 221)
        Me.ol_MaximumCloudIcing.Name = "ol_MaximumCloudIcing"
        Me.ol_MaximumCloudIcing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumCloudIcing.Size = New System.Drawing.Size(26, 14)
        Me.ol_MaximumCloudIcing.TabIndex = 48
        Me.ol_MaximumCloudIcing.Text = "0 %"
        Me.ol_MaximumCloudIcing.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label25.Location = New System.Drawing.Point(18, 257)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(0, 14)
        Me.Label25.TabIndex = 47
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.Transparent
        Me.Label26.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.Location = New System.Drawing.Point(8, 221)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(106, 14)
        Me.Label26.TabIndex = 46
        Me.Label26.Text = "Maximum Cloud Icing"
        '
        'os_MaximumCloudIcing
        '
        Me.os_MaximumCloudIcing.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumCloudIcing.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumCloudIcing.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumCloudIcing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumCloudIcing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumCloudIcing.IndentHeight = 6
        Me.os_MaximumCloudIcing.IndentWidth = 6
        Me.os_MaximumCloudIcing.LargeChange = 2
        Me.os_MaximumCloudIcing.Location = New System.Drawing.Point(6, 229)
        Me.os_MaximumCloudIcing.Maximum = 100
        Me.os_MaximumCloudIcing.Minimum = 0
        Me.os_MaximumCloudIcing.Name = "os_MaximumCloudIcing"
        Me.os_MaximumCloudIcing.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumCloudIcing.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumCloudIcing.SmallChange = 1
        Me.os_MaximumCloudIcing.TabIndex = 45
        Me.os_MaximumCloudIcing.Text = "DraroFenTrackBar8"
        Me.os_MaximumCloudIcing.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumCloudIcing.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumCloudIcing.TickFrequency = 25
        Me.os_MaximumCloudIcing.TickHeight = 4
        Me.os_MaximumCloudIcing.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumCloudIcing, "Sets the maximum level of airframe icing (icing experienced in clouds/rain at cer" & _
                "tain temperatures)")
        Me.os_MaximumCloudIcing.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumCloudIcing.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumCloudIcing.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumCloudIcing.TrackLineHeight = 3
        Me.os_MaximumCloudIcing.Value = 5
        '
        'ol_MinimumCloudIcing
        '
        Me.ol_MinimumCloudIcing.AutoSize = True
        Me.ol_MinimumCloudIcing.BackColor = System.Drawing.Color.Transparent
        Me.ol_MinimumCloudIcing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MinimumCloudIcing.Location = New System.Drawing.Point(170, 168)
        Me.ol_MinimumCloudIcing.Name = "ol_MinimumCloudIcing"
        Me.ol_MinimumCloudIcing.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MinimumCloudIcing.Size = New System.Drawing.Size(26, 14)
        Me.ol_MinimumCloudIcing.TabIndex = 44
        Me.ol_MinimumCloudIcing.Text = "0 %"
        Me.ol_MinimumCloudIcing.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.BackColor = System.Drawing.Color.Transparent
        Me.Label28.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label28.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label28.Location = New System.Drawing.Point(18, 204)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(0, 14)
        Me.Label28.TabIndex = 43
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.BackColor = System.Drawing.Color.Transparent
        Me.Label29.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(8, 168)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(102, 14)
        Me.Label29.TabIndex = 42
        Me.Label29.Text = "Minimum Cloud Icing"
        '
        'os_MinimumCloudIcing
        '
        Me.os_MinimumCloudIcing.BackColor = System.Drawing.Color.Transparent
        Me.os_MinimumCloudIcing.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MinimumCloudIcing.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MinimumCloudIcing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MinimumCloudIcing.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MinimumCloudIcing.IndentHeight = 6
        Me.os_MinimumCloudIcing.IndentWidth = 6
        Me.os_MinimumCloudIcing.LargeChange = 2
        Me.os_MinimumCloudIcing.Location = New System.Drawing.Point(6, 176)
        Me.os_MinimumCloudIcing.Maximum = 100
        Me.os_MinimumCloudIcing.Minimum = 0
        Me.os_MinimumCloudIcing.Name = "os_MinimumCloudIcing"
        Me.os_MinimumCloudIcing.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MinimumCloudIcing.Size = New System.Drawing.Size(195, 46)
        Me.os_MinimumCloudIcing.SmallChange = 1
        Me.os_MinimumCloudIcing.TabIndex = 41
        Me.os_MinimumCloudIcing.Text = "DraroFenTrackBar9"
        Me.os_MinimumCloudIcing.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MinimumCloudIcing.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MinimumCloudIcing.TickFrequency = 25
        Me.os_MinimumCloudIcing.TickHeight = 4
        Me.os_MinimumCloudIcing.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MinimumCloudIcing, "Sets the minimum level of airframe icing (icing experienced in clouds/rain at cert" & _
                "ain temperatures)")
        Me.os_MinimumCloudIcing.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MinimumCloudIcing.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MinimumCloudIcing.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MinimumCloudIcing.TrackLineHeight = 3
        Me.os_MinimumCloudIcing.Value = 5
        '
        'ol_MaximumWindTurbulence
        '
        Me.ol_MaximumWindTurbulence.AutoSize = True
        Me.ol_MaximumWindTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumWindTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumWindTurbulence.Location = New System.Drawing.Point(170, 116)
        Me.ol_MaximumWindTurbulence.Name = "ol_MaximumWindTurbulence"
        Me.ol_MaximumWindTurbulence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumWindTurbulence.Size = New System.Drawing.Size(26, 14)
        Me.ol_MaximumWindTurbulence.TabIndex = 56
        Me.ol_MaximumWindTurbulence.Text = "0 %"
        Me.ol_MaximumWindTurbulence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label31.Location = New System.Drawing.Point(18, 149)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(0, 14)
        Me.Label31.TabIndex = 55
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(8, 116)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(135, 14)
        Me.Label32.TabIndex = 54
        Me.Label32.Text = "Maximum Wind Turbulence"
        '
        'os_MaximumWindTurbulence
        '
        Me.os_MaximumWindTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumWindTurbulence.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumWindTurbulence.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumWindTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumWindTurbulence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumWindTurbulence.IndentHeight = 6
        Me.os_MaximumWindTurbulence.IndentWidth = 6
        Me.os_MaximumWindTurbulence.LargeChange = 2
        Me.os_MaximumWindTurbulence.Location = New System.Drawing.Point(6, 124)
        Me.os_MaximumWindTurbulence.Maximum = 100
        Me.os_MaximumWindTurbulence.Minimum = 0
        Me.os_MaximumWindTurbulence.Name = "os_MaximumWindTurbulence"
        Me.os_MaximumWindTurbulence.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumWindTurbulence.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumWindTurbulence.SmallChange = 1
        Me.os_MaximumWindTurbulence.TabIndex = 53
        Me.os_MaximumWindTurbulence.Text = "DraroFenTrackBar10"
        Me.os_MaximumWindTurbulence.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumWindTurbulence.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumWindTurbulence.TickFrequency = 25
        Me.os_MaximumWindTurbulence.TickHeight = 4
        Me.os_MaximumWindTurbulence.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumWindTurbulence, "Sets the maximum level of wind turbulence due to wind")
        Me.os_MaximumWindTurbulence.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumWindTurbulence.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumWindTurbulence.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumWindTurbulence.TrackLineHeight = 3
        Me.os_MaximumWindTurbulence.Value = 5
        '
        'ol_MinimumWindTurbulence
        '
        Me.ol_MinimumWindTurbulence.AutoSize = True
        Me.ol_MinimumWindTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.ol_MinimumWindTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MinimumWindTurbulence.Location = New System.Drawing.Point(170, 64)
        Me.ol_MinimumWindTurbulence.Name = "ol_MinimumWindTurbulence"
        Me.ol_MinimumWindTurbulence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MinimumWindTurbulence.Size = New System.Drawing.Size(26, 14)
        Me.ol_MinimumWindTurbulence.TabIndex = 52
        Me.ol_MinimumWindTurbulence.Text = "0 %"
        Me.ol_MinimumWindTurbulence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label34.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label34.Location = New System.Drawing.Point(18, 97)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(0, 14)
        Me.Label34.TabIndex = 51
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(8, 64)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(131, 14)
        Me.Label35.TabIndex = 50
        Me.Label35.Text = "Minimum Wind Turbulence"
        '
        'os_MinimumWindTurbulence
        '
        Me.os_MinimumWindTurbulence.BackColor = System.Drawing.Color.Transparent
        Me.os_MinimumWindTurbulence.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MinimumWindTurbulence.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MinimumWindTurbulence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MinimumWindTurbulence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MinimumWindTurbulence.IndentHeight = 6
        Me.os_MinimumWindTurbulence.IndentWidth = 6
        Me.os_MinimumWindTurbulence.LargeChange = 2
        Me.os_MinimumWindTurbulence.Location = New System.Drawing.Point(6, 72)
        Me.os_MinimumWindTurbulence.Maximum = 100
        Me.os_MinimumWindTurbulence.Minimum = 0
        Me.os_MinimumWindTurbulence.Name = "os_MinimumWindTurbulence"
        Me.os_MinimumWindTurbulence.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MinimumWindTurbulence.Size = New System.Drawing.Size(195, 46)
        Me.os_MinimumWindTurbulence.SmallChange = 1
        Me.os_MinimumWindTurbulence.TabIndex = 49
        Me.os_MinimumWindTurbulence.Text = "DraroFenTrackBar11"
        Me.os_MinimumWindTurbulence.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MinimumWindTurbulence.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MinimumWindTurbulence.TickFrequency = 25
        Me.os_MinimumWindTurbulence.TickHeight = 4
        Me.os_MinimumWindTurbulence.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MinimumWindTurbulence, "Sets the minimum level of turbulence due to wind")
        Me.os_MinimumWindTurbulence.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MinimumWindTurbulence.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MinimumWindTurbulence.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MinimumWindTurbulence.TrackLineHeight = 3
        Me.os_MinimumWindTurbulence.Value = 5
        '
        'ol_MaximumWindShear
        '
        Me.ol_MaximumWindShear.AutoSize = True
        Me.ol_MaximumWindShear.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumWindShear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumWindShear.Location = New System.Drawing.Point(170, 221)
        Me.ol_MaximumWindShear.Name = "ol_MaximumWindShear"
        Me.ol_MaximumWindShear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumWindShear.Size = New System.Drawing.Size(26, 14)
        Me.ol_MaximumWindShear.TabIndex = 64
        Me.ol_MaximumWindShear.Text = "0 %"
        Me.ol_MaximumWindShear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.BackColor = System.Drawing.Color.Transparent
        Me.Label37.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label37.Location = New System.Drawing.Point(18, 254)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(0, 14)
        Me.Label37.TabIndex = 63
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.BackColor = System.Drawing.Color.Transparent
        Me.Label38.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(8, 221)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(110, 14)
        Me.Label38.TabIndex = 62
        Me.Label38.Text = "Maximum Wind Shear"
        '
        'os_MaximumWindShear
        '
        Me.os_MaximumWindShear.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumWindShear.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumWindShear.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumWindShear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumWindShear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumWindShear.IndentHeight = 6
        Me.os_MaximumWindShear.IndentWidth = 6
        Me.os_MaximumWindShear.LargeChange = 2
        Me.os_MaximumWindShear.Location = New System.Drawing.Point(6, 229)
        Me.os_MaximumWindShear.Maximum = 100
        Me.os_MaximumWindShear.Minimum = 0
        Me.os_MaximumWindShear.Name = "os_MaximumWindShear"
        Me.os_MaximumWindShear.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumWindShear.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumWindShear.SmallChange = 1
        Me.os_MaximumWindShear.TabIndex = 61
        Me.os_MaximumWindShear.Text = "DraroFenTrackBar12"
        Me.os_MaximumWindShear.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumWindShear.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumWindShear.TickFrequency = 25
        Me.os_MaximumWindShear.TickHeight = 4
        Me.os_MaximumWindShear.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumWindShear, "Sets the maximum level of wind shear (rate of change between wind direction or sp" & _
                "eed)")
        Me.os_MaximumWindShear.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumWindShear.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumWindShear.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumWindShear.TrackLineHeight = 3
        Me.os_MaximumWindShear.Value = 5
        '
        'ol_MinimumWindShear
        '
        Me.ol_MinimumWindShear.AutoSize = True
        Me.ol_MinimumWindShear.BackColor = System.Drawing.Color.Transparent
        Me.ol_MinimumWindShear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MinimumWindShear.Location = New System.Drawing.Point(170, 168)
        Me.ol_MinimumWindShear.Name = "ol_MinimumWindShear"
        Me.ol_MinimumWindShear.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MinimumWindShear.Size = New System.Drawing.Size(26, 14)
        Me.ol_MinimumWindShear.TabIndex = 60
        Me.ol_MinimumWindShear.Text = "0 %"
        Me.ol_MinimumWindShear.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.BackColor = System.Drawing.Color.Transparent
        Me.Label40.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(18, 201)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(0, 14)
        Me.Label40.TabIndex = 59
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.BackColor = System.Drawing.Color.Transparent
        Me.Label41.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(8, 168)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(106, 14)
        Me.Label41.TabIndex = 58
        Me.Label41.Text = "Minimum Wind Shear"
        '
        'os_MinimumWindShear
        '
        Me.os_MinimumWindShear.BackColor = System.Drawing.Color.Transparent
        Me.os_MinimumWindShear.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MinimumWindShear.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MinimumWindShear.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MinimumWindShear.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MinimumWindShear.IndentHeight = 6
        Me.os_MinimumWindShear.IndentWidth = 6
        Me.os_MinimumWindShear.LargeChange = 2
        Me.os_MinimumWindShear.Location = New System.Drawing.Point(6, 176)
        Me.os_MinimumWindShear.Maximum = 100
        Me.os_MinimumWindShear.Minimum = 0
        Me.os_MinimumWindShear.Name = "os_MinimumWindShear"
        Me.os_MinimumWindShear.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MinimumWindShear.Size = New System.Drawing.Size(195, 46)
        Me.os_MinimumWindShear.SmallChange = 1
        Me.os_MinimumWindShear.TabIndex = 57
        Me.os_MinimumWindShear.Text = "DraroFenTrackBar13"
        Me.os_MinimumWindShear.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MinimumWindShear.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MinimumWindShear.TickFrequency = 25
        Me.os_MinimumWindShear.TickHeight = 4
        Me.os_MinimumWindShear.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MinimumWindShear, "Sets the minimum level of wind shear (rate of change between wind direction or sp" & _
                "eed)")
        Me.os_MinimumWindShear.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MinimumWindShear.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MinimumWindShear.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MinimumWindShear.TrackLineHeight = 3
        Me.os_MinimumWindShear.Value = 5
        '
        'ol_MaximumSurfaceWind
        '
        Me.ol_MaximumSurfaceWind.AutoSize = True
        Me.ol_MaximumSurfaceWind.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumSurfaceWind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumSurfaceWind.Location = New System.Drawing.Point(167, 14)
        Me.ol_MaximumSurfaceWind.Name = "ol_MaximumSurfaceWind"
        Me.ol_MaximumSurfaceWind.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumSurfaceWind.Size = New System.Drawing.Size(29, 14)
        Me.ol_MaximumSurfaceWind.TabIndex = 68
        Me.ol_MaximumSurfaceWind.Text = "0 KT"
        Me.ol_MaximumSurfaceWind.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.BackColor = System.Drawing.Color.Transparent
        Me.Label43.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label43.Location = New System.Drawing.Point(18, 47)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(0, 14)
        Me.Label43.TabIndex = 67
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.BackColor = System.Drawing.Color.Transparent
        Me.Label44.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(8, 14)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(120, 14)
        Me.Label44.TabIndex = 66
        Me.Label44.Text = "Maximum Surface Wind"
        '
        'os_MaximumSurfaceWind
        '
        Me.os_MaximumSurfaceWind.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumSurfaceWind.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumSurfaceWind.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumSurfaceWind.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumSurfaceWind.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumSurfaceWind.IndentHeight = 6
        Me.os_MaximumSurfaceWind.IndentWidth = 6
        Me.os_MaximumSurfaceWind.LargeChange = 2
        Me.os_MaximumSurfaceWind.Location = New System.Drawing.Point(6, 22)
        Me.os_MaximumSurfaceWind.Maximum = 200
        Me.os_MaximumSurfaceWind.Minimum = 0
        Me.os_MaximumSurfaceWind.Name = "os_MaximumSurfaceWind"
        Me.os_MaximumSurfaceWind.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumSurfaceWind.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumSurfaceWind.SmallChange = 1
        Me.os_MaximumSurfaceWind.TabIndex = 65
        Me.os_MaximumSurfaceWind.Text = "DraroFenTrackBar14"
        Me.os_MaximumSurfaceWind.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumSurfaceWind.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumSurfaceWind.TickFrequency = 50
        Me.os_MaximumSurfaceWind.TickHeight = 4
        Me.os_MaximumSurfaceWind.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumSurfaceWind, "Sets the highest wind speed possible for depiction")
        Me.os_MaximumSurfaceWind.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumSurfaceWind.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumSurfaceWind.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumSurfaceWind.TrackLineHeight = 3
        Me.os_MaximumSurfaceWind.Value = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.oc_EnableWindShiftStabilization)
        Me.GroupBox1.Controls.Add(Me.oc_WindSmoothing)
        Me.GroupBox1.Controls.Add(Me.oc_DisableWindsAloft)
        Me.GroupBox1.Controls.Add(Me.ol_MinimumWindTurbulence)
        Me.GroupBox1.Controls.Add(Me.ol_MaximumWindTurbulence)
        Me.GroupBox1.Controls.Add(Me.ol_MinimumWindShear)
        Me.GroupBox1.Controls.Add(Me.Label35)
        Me.GroupBox1.Controls.Add(Me.Label38)
        Me.GroupBox1.Controls.Add(Me.Label32)
        Me.GroupBox1.Controls.Add(Me.ol_MaximumWindShear)
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.Label44)
        Me.GroupBox1.Controls.Add(Me.ol_MaximumSurfaceWind)
        Me.GroupBox1.Controls.Add(Me.Label43)
        Me.GroupBox1.Controls.Add(Me.Label34)
        Me.GroupBox1.Controls.Add(Me.Label37)
        Me.GroupBox1.Controls.Add(Me.Label31)
        Me.GroupBox1.Controls.Add(Me.Label40)
        Me.GroupBox1.Controls.Add(Me.os_MinimumWindTurbulence)
        Me.GroupBox1.Controls.Add(Me.os_MinimumWindShear)
        Me.GroupBox1.Controls.Add(Me.os_MaximumWindShear)
        Me.GroupBox1.Controls.Add(Me.os_MaximumSurfaceWind)
        Me.GroupBox1.Controls.Add(Me.os_MaximumWindTurbulence)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox1.Location = New System.Drawing.Point(254, 9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(208, 331)
        Me.GroupBox1.TabIndex = 69
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Winds"
        '
        'oc_EnableWindShiftStabilization
        '
        Me.oc_EnableWindShiftStabilization.AutoSize = True
        Me.oc_EnableWindShiftStabilization.BackColor = System.Drawing.Color.Transparent
        Me.oc_EnableWindShiftStabilization.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_EnableWindShiftStabilization.Location = New System.Drawing.Point(16, 313)
        Me.oc_EnableWindShiftStabilization.Name = "oc_EnableWindShiftStabilization"
        Me.oc_EnableWindShiftStabilization.Size = New System.Drawing.Size(170, 18)
        Me.oc_EnableWindShiftStabilization.TabIndex = 82
        Me.oc_EnableWindShiftStabilization.Text = "Enable Wind Shift Stabilization"
        Me.ToolTip1.SetToolTip(Me.oc_EnableWindShiftStabilization, "When checked, significant wind shift and shear in excess of 10kts true change wil" & _
                "l result in the aircraft being automatically stabilized at the correct velocity " & _
                "within 1 second of the event.")
        Me.oc_EnableWindShiftStabilization.UseVisualStyleBackColor = False
        '
        'oc_WindSmoothing
        '
        Me.oc_WindSmoothing.AutoSize = True
        Me.oc_WindSmoothing.BackColor = System.Drawing.Color.Transparent
        Me.oc_WindSmoothing.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_WindSmoothing.Location = New System.Drawing.Point(16, 293)
        Me.oc_WindSmoothing.Name = "oc_WindSmoothing"
        Me.oc_WindSmoothing.Size = New System.Drawing.Size(163, 18)
        Me.oc_WindSmoothing.TabIndex = 81
        Me.oc_WindSmoothing.Text = "Enable Wind Data Smoothing"
        Me.ToolTip1.SetToolTip(Me.oc_WindSmoothing, resources.GetString("oc_WindSmoothing.ToolTip"))
        Me.oc_WindSmoothing.UseVisualStyleBackColor = False
        '
        'oc_DisableWindsAloft
        '
        Me.oc_DisableWindsAloft.AutoSize = True
        Me.oc_DisableWindsAloft.BackColor = System.Drawing.Color.Transparent
        Me.oc_DisableWindsAloft.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_DisableWindsAloft.Location = New System.Drawing.Point(16, 273)
        Me.oc_DisableWindsAloft.Name = "oc_DisableWindsAloft"
        Me.oc_DisableWindsAloft.Size = New System.Drawing.Size(120, 18)
        Me.oc_DisableWindsAloft.TabIndex = 73
        Me.oc_DisableWindsAloft.Text = "Disable Winds Aloft"
        Me.ToolTip1.SetToolTip(Me.oc_DisableWindsAloft, "Check checked, winds aloft will not be depicted within the simulator")
        Me.oc_DisableWindsAloft.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.oc_VisGraduation)
        Me.GroupBox4.Controls.Add(Me.Label9)
        Me.GroupBox4.Controls.Add(Me.ol_MaximumUpperVisibility)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.os_MaximumUpperVisibility)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.ol_MinimumVisibility)
        Me.GroupBox4.Controls.Add(Me.Label65)
        Me.GroupBox4.Controls.Add(Me.ol_MaximumVisibility)
        Me.GroupBox4.Controls.Add(Me.Label67)
        Me.GroupBox4.Controls.Add(Me.Label68)
        Me.GroupBox4.Controls.Add(Me.Label69)
        Me.GroupBox4.Controls.Add(Me.os_MinimumVisibility)
        Me.GroupBox4.Controls.Add(Me.os_MaximumVisibility)
        Me.GroupBox4.Controls.Add(Me.Label54)
        Me.GroupBox4.Controls.Add(Me.Label55)
        Me.GroupBox4.Controls.Add(Me.Label56)
        Me.GroupBox4.Controls.Add(Me.Label57)
        Me.GroupBox4.Controls.Add(Me.Label58)
        Me.GroupBox4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox4.Location = New System.Drawing.Point(254, 346)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(208, 189)
        Me.GroupBox4.TabIndex = 71
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Visibility"
        '
        'oc_VisGraduation
        '
        Me.oc_VisGraduation.AutoSize = True
        Me.oc_VisGraduation.BackColor = System.Drawing.Color.Transparent
        Me.oc_VisGraduation.Enabled = False
        Me.oc_VisGraduation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_VisGraduation.Location = New System.Drawing.Point(16, 171)
        Me.oc_VisGraduation.Name = "oc_VisGraduation"
        Me.oc_VisGraduation.Size = New System.Drawing.Size(156, 18)
        Me.oc_VisGraduation.TabIndex = 82
        Me.oc_VisGraduation.Text = "Enable Visibility Graduation"
        Me.ToolTip1.SetToolTip(Me.oc_VisGraduation, resources.GetString("oc_VisGraduation.ToolTip"))
        Me.oc_VisGraduation.UseVisualStyleBackColor = False
        Me.oc_VisGraduation.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(8, 120)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(125, 14)
        Me.Label9.TabIndex = 78
        Me.Label9.Text = "Maximum Upper Visibility"
        '
        'ol_MaximumUpperVisibility
        '
        Me.ol_MaximumUpperVisibility.AutoSize = True
        Me.ol_MaximumUpperVisibility.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumUpperVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumUpperVisibility.Location = New System.Drawing.Point(170, 120)
        Me.ol_MaximumUpperVisibility.Name = "ol_MaximumUpperVisibility"
        Me.ol_MaximumUpperVisibility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumUpperVisibility.Size = New System.Drawing.Size(31, 14)
        Me.ol_MaximumUpperVisibility.TabIndex = 80
        Me.ol_MaximumUpperVisibility.Text = "0 SM"
        Me.ol_MaximumUpperVisibility.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(18, 153)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(0, 14)
        Me.Label11.TabIndex = 79
        '
        'os_MaximumUpperVisibility
        '
        Me.os_MaximumUpperVisibility.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumUpperVisibility.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumUpperVisibility.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumUpperVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumUpperVisibility.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumUpperVisibility.IndentHeight = 6
        Me.os_MaximumUpperVisibility.IndentWidth = 6
        Me.os_MaximumUpperVisibility.LargeChange = 2
        Me.os_MaximumUpperVisibility.Location = New System.Drawing.Point(6, 128)
        Me.os_MaximumUpperVisibility.Maximum = 200
        Me.os_MaximumUpperVisibility.Minimum = 0
        Me.os_MaximumUpperVisibility.Name = "os_MaximumUpperVisibility"
        Me.os_MaximumUpperVisibility.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumUpperVisibility.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumUpperVisibility.SmallChange = 1
        Me.os_MaximumUpperVisibility.TabIndex = 77
        Me.os_MaximumUpperVisibility.Text = "DraroFenTrackBar16"
        Me.os_MaximumUpperVisibility.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumUpperVisibility.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumUpperVisibility.TickFrequency = 50
        Me.os_MaximumUpperVisibility.TickHeight = 4
        Me.os_MaximumUpperVisibility.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumUpperVisibility, "Sets the maximum visibility when at higher altitudes (set to a lower value to sim" & _
                "ulate IFR)")
        Me.os_MaximumUpperVisibility.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumUpperVisibility.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumUpperVisibility.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumUpperVisibility.TrackLineHeight = 3
        Me.os_MaximumUpperVisibility.Value = 5
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(18, 149)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 14)
        Me.Label15.TabIndex = 76
        '
        'ol_MinimumVisibility
        '
        Me.ol_MinimumVisibility.AutoSize = True
        Me.ol_MinimumVisibility.BackColor = System.Drawing.Color.Transparent
        Me.ol_MinimumVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MinimumVisibility.Location = New System.Drawing.Point(170, 16)
        Me.ol_MinimumVisibility.Name = "ol_MinimumVisibility"
        Me.ol_MinimumVisibility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MinimumVisibility.Size = New System.Drawing.Size(31, 14)
        Me.ol_MinimumVisibility.TabIndex = 71
        Me.ol_MinimumVisibility.Text = "0 SM"
        Me.ol_MinimumVisibility.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.Location = New System.Drawing.Point(8, 69)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(135, 14)
        Me.Label65.TabIndex = 73
        Me.Label65.Text = "Maximum Surface Visibility"
        '
        'ol_MaximumVisibility
        '
        Me.ol_MaximumVisibility.AutoSize = True
        Me.ol_MaximumVisibility.BackColor = System.Drawing.Color.Transparent
        Me.ol_MaximumVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_MaximumVisibility.Location = New System.Drawing.Point(170, 69)
        Me.ol_MaximumVisibility.Name = "ol_MaximumVisibility"
        Me.ol_MaximumVisibility.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_MaximumVisibility.Size = New System.Drawing.Size(31, 14)
        Me.ol_MaximumVisibility.TabIndex = 75
        Me.ol_MaximumVisibility.Text = "0 SM"
        Me.ol_MaximumVisibility.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.BackColor = System.Drawing.Color.Transparent
        Me.Label67.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label67.Location = New System.Drawing.Point(8, 16)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(131, 14)
        Me.Label67.TabIndex = 69
        Me.Label67.Text = "Minimum Surface Visibility"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Transparent
        Me.Label68.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label68.Location = New System.Drawing.Point(18, 102)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(0, 14)
        Me.Label68.TabIndex = 74
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.BackColor = System.Drawing.Color.Transparent
        Me.Label69.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label69.Location = New System.Drawing.Point(18, 49)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(0, 14)
        Me.Label69.TabIndex = 70
        '
        'os_MinimumVisibility
        '
        Me.os_MinimumVisibility.BackColor = System.Drawing.Color.Transparent
        Me.os_MinimumVisibility.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MinimumVisibility.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MinimumVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MinimumVisibility.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MinimumVisibility.IndentHeight = 6
        Me.os_MinimumVisibility.IndentWidth = 6
        Me.os_MinimumVisibility.LargeChange = 2
        Me.os_MinimumVisibility.Location = New System.Drawing.Point(6, 24)
        Me.os_MinimumVisibility.Maximum = 200
        Me.os_MinimumVisibility.Minimum = 0
        Me.os_MinimumVisibility.Name = "os_MinimumVisibility"
        Me.os_MinimumVisibility.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MinimumVisibility.Size = New System.Drawing.Size(195, 46)
        Me.os_MinimumVisibility.SmallChange = 1
        Me.os_MinimumVisibility.TabIndex = 68
        Me.os_MinimumVisibility.Text = "DraroFenTrackBar15"
        Me.os_MinimumVisibility.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MinimumVisibility.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MinimumVisibility.TickFrequency = 50
        Me.os_MinimumVisibility.TickHeight = 4
        Me.os_MinimumVisibility.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MinimumVisibility, "Sets the minimum visibility to be rendered")
        Me.os_MinimumVisibility.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MinimumVisibility.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MinimumVisibility.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MinimumVisibility.TrackLineHeight = 3
        Me.os_MinimumVisibility.Value = 5
        '
        'os_MaximumVisibility
        '
        Me.os_MaximumVisibility.BackColor = System.Drawing.Color.Transparent
        Me.os_MaximumVisibility.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_MaximumVisibility.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_MaximumVisibility.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_MaximumVisibility.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_MaximumVisibility.IndentHeight = 6
        Me.os_MaximumVisibility.IndentWidth = 6
        Me.os_MaximumVisibility.LargeChange = 2
        Me.os_MaximumVisibility.Location = New System.Drawing.Point(6, 77)
        Me.os_MaximumVisibility.Maximum = 200
        Me.os_MaximumVisibility.Minimum = 0
        Me.os_MaximumVisibility.Name = "os_MaximumVisibility"
        Me.os_MaximumVisibility.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_MaximumVisibility.Size = New System.Drawing.Size(195, 46)
        Me.os_MaximumVisibility.SmallChange = 1
        Me.os_MaximumVisibility.TabIndex = 72
        Me.os_MaximumVisibility.Text = "DraroFenTrackBar16"
        Me.os_MaximumVisibility.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_MaximumVisibility.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_MaximumVisibility.TickFrequency = 50
        Me.os_MaximumVisibility.TickHeight = 4
        Me.os_MaximumVisibility.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_MaximumVisibility, "Sets the maximum visibility possible (set to a low setting to simulate IFR)")
        Me.os_MaximumVisibility.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_MaximumVisibility.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_MaximumVisibility.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_MaximumVisibility.TrackLineHeight = 3
        Me.os_MaximumVisibility.Value = 5
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Transparent
        Me.Label54.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label54.Location = New System.Drawing.Point(18, 48)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(0, 14)
        Me.Label54.TabIndex = 67
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Transparent
        Me.Label55.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label55.Location = New System.Drawing.Point(18, 98)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(0, 14)
        Me.Label55.TabIndex = 51
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Transparent
        Me.Label56.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label56.Location = New System.Drawing.Point(18, 290)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(0, 14)
        Me.Label56.TabIndex = 63
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.Transparent
        Me.Label57.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label57.Location = New System.Drawing.Point(18, 150)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(0, 14)
        Me.Label57.TabIndex = 55
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Transparent
        Me.Label58.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label58.Location = New System.Drawing.Point(18, 230)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(0, 14)
        Me.Label58.TabIndex = 59
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.oc_FogLayerSimulation)
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.ol_stratuscloudoccurrence)
        Me.GroupBox5.Controls.Add(Me.os_stratuscloudoccurrence)
        Me.GroupBox5.Controls.Add(Me.ol_MaximumCloudIcing)
        Me.GroupBox5.Controls.Add(Me.Label26)
        Me.GroupBox5.Controls.Add(Me.ol_MinimumCloudIcing)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label29)
        Me.GroupBox5.Controls.Add(Me.ol_CAVOKCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.ol_MaximumCloudTurbulence)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Label23)
        Me.GroupBox5.Controls.Add(Me.ol_NoDataCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.ol_MinimumCloudTurbulence)
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label20)
        Me.GroupBox5.Controls.Add(Me.ol_CirrusCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.ol_MaximumCloudLayers)
        Me.GroupBox5.Controls.Add(Me.Label17)
        Me.GroupBox5.Controls.Add(Me.Label59)
        Me.GroupBox5.Controls.Add(Me.Label60)
        Me.GroupBox5.Controls.Add(Me.Label61)
        Me.GroupBox5.Controls.Add(Me.Label25)
        Me.GroupBox5.Controls.Add(Me.Label62)
        Me.GroupBox5.Controls.Add(Me.Label63)
        Me.GroupBox5.Controls.Add(Me.os_MaximumCloudIcing)
        Me.GroupBox5.Controls.Add(Me.os_MinimumCloudIcing)
        Me.GroupBox5.Controls.Add(Me.os_CAVOKCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.Label28)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.os_NoDataCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.Label22)
        Me.GroupBox5.Controls.Add(Me.Label7)
        Me.GroupBox5.Controls.Add(Me.os_MaximumCloudTurbulence)
        Me.GroupBox5.Controls.Add(Me.os_CirrusCloudGeneration)
        Me.GroupBox5.Controls.Add(Me.Label19)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.os_MinimumCloudTurbulence)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Controls.Add(Me.os_MaximumCloudLayers)
        Me.GroupBox5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox5.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox5.Location = New System.Drawing.Point(482, 9)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(208, 526)
        Me.GroupBox5.TabIndex = 71
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Clouds"
        '
        'oc_FogLayerSimulation
        '
        Me.oc_FogLayerSimulation.AutoSize = True
        Me.oc_FogLayerSimulation.BackColor = System.Drawing.Color.Transparent
        Me.oc_FogLayerSimulation.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_FogLayerSimulation.Location = New System.Drawing.Point(11, 493)
        Me.oc_FogLayerSimulation.Name = "oc_FogLayerSimulation"
        Me.oc_FogLayerSimulation.Size = New System.Drawing.Size(161, 18)
        Me.oc_FogLayerSimulation.TabIndex = 83
        Me.oc_FogLayerSimulation.Text = "Enable Fog Layer Simulation"
        Me.ToolTip1.SetToolTip(Me.oc_FogLayerSimulation, "When checked, fog layers (visibility lower than 3 miles) will be depicted by addin" & _
                "g low cloud layers")
        Me.oc_FogLayerSimulation.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(8, 430)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(133, 14)
        Me.Label5.TabIndex = 69
        Me.Label5.Text = "Stratus Cloud Occurrence"
        '
        'ol_stratuscloudoccurrence
        '
        Me.ol_stratuscloudoccurrence.AutoSize = True
        Me.ol_stratuscloudoccurrence.BackColor = System.Drawing.Color.Transparent
        Me.ol_stratuscloudoccurrence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_stratuscloudoccurrence.Location = New System.Drawing.Point(170, 430)
        Me.ol_stratuscloudoccurrence.Name = "ol_stratuscloudoccurrence"
        Me.ol_stratuscloudoccurrence.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_stratuscloudoccurrence.Size = New System.Drawing.Size(26, 14)
        Me.ol_stratuscloudoccurrence.TabIndex = 70
        Me.ol_stratuscloudoccurrence.Text = "0 %"
        Me.ol_stratuscloudoccurrence.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'os_stratuscloudoccurrence
        '
        Me.os_stratuscloudoccurrence.BackColor = System.Drawing.Color.Transparent
        Me.os_stratuscloudoccurrence.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_stratuscloudoccurrence.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_stratuscloudoccurrence.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_stratuscloudoccurrence.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_stratuscloudoccurrence.IndentHeight = 6
        Me.os_stratuscloudoccurrence.IndentWidth = 6
        Me.os_stratuscloudoccurrence.LargeChange = 2
        Me.os_stratuscloudoccurrence.Location = New System.Drawing.Point(6, 439)
        Me.os_stratuscloudoccurrence.Maximum = 100
        Me.os_stratuscloudoccurrence.Minimum = 0
        Me.os_stratuscloudoccurrence.Name = "os_stratuscloudoccurrence"
        Me.os_stratuscloudoccurrence.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_stratuscloudoccurrence.Size = New System.Drawing.Size(195, 46)
        Me.os_stratuscloudoccurrence.SmallChange = 1
        Me.os_stratuscloudoccurrence.TabIndex = 68
        Me.os_stratuscloudoccurrence.Text = "DraroFenTrackBar4"
        Me.os_stratuscloudoccurrence.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_stratuscloudoccurrence.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_stratuscloudoccurrence.TickFrequency = 25
        Me.os_stratuscloudoccurrence.TickHeight = 4
        Me.os_stratuscloudoccurrence.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_stratuscloudoccurrence, "Sets the occurrence rate of stratus (flat) clouds versus cumulus (puffy) clouds")
        Me.os_stratuscloudoccurrence.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_stratuscloudoccurrence.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_stratuscloudoccurrence.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_stratuscloudoccurrence.TrackLineHeight = 3
        Me.os_stratuscloudoccurrence.Value = 25
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.BackColor = System.Drawing.Color.Transparent
        Me.Label59.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label59.Location = New System.Drawing.Point(18, 53)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(0, 14)
        Me.Label59.TabIndex = 67
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.BackColor = System.Drawing.Color.Transparent
        Me.Label60.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label60.Location = New System.Drawing.Point(18, 103)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(0, 14)
        Me.Label60.TabIndex = 51
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.BackColor = System.Drawing.Color.Transparent
        Me.Label61.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label61.Location = New System.Drawing.Point(18, 260)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(0, 14)
        Me.Label61.TabIndex = 63
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.BackColor = System.Drawing.Color.Transparent
        Me.Label62.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label62.Location = New System.Drawing.Point(18, 155)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(0, 14)
        Me.Label62.TabIndex = 55
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.BackColor = System.Drawing.Color.Transparent
        Me.Label63.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label63.Location = New System.Drawing.Point(18, 207)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(0, 14)
        Me.Label63.TabIndex = 59
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.oc_ForceHighPriority)
        Me.GroupBox2.Controls.Add(Me.oc_VATSIMoption)
        Me.GroupBox2.Controls.Add(Me.ol_DynamicRateofChange)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.os_DynamicRateofChange)
        Me.GroupBox2.Controls.Add(Me.ol_AutomaticDownloadInterval)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.oc_AutomaticWeatherDownloads)
        Me.GroupBox2.Controls.Add(Me.os_AutomaticDownloadInterval)
        Me.GroupBox2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox2.Location = New System.Drawing.Point(25, 9)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(208, 190)
        Me.GroupBox2.TabIndex = 72
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General"
        '
        'oc_ForceHighPriority
        '
        Me.oc_ForceHighPriority.AutoSize = True
        Me.oc_ForceHighPriority.BackColor = System.Drawing.Color.Transparent
        Me.oc_ForceHighPriority.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_ForceHighPriority.Location = New System.Drawing.Point(16, 57)
        Me.oc_ForceHighPriority.Name = "oc_ForceHighPriority"
        Me.oc_ForceHighPriority.Size = New System.Drawing.Size(169, 18)
        Me.oc_ForceHighPriority.TabIndex = 72
        Me.oc_ForceHighPriority.Text = "Force High Priority Processes"
        Me.ToolTip1.SetToolTip(Me.oc_ForceHighPriority, "Check this to speed up ASX processes including map redraw speed - may cause a per" & _
                "formance hit!")
        Me.oc_ForceHighPriority.UseVisualStyleBackColor = False
        '
        'oc_VATSIMoption
        '
        Me.oc_VATSIMoption.AutoSize = True
        Me.oc_VATSIMoption.BackColor = System.Drawing.Color.Transparent
        Me.oc_VATSIMoption.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_VATSIMoption.Location = New System.Drawing.Point(16, 37)
        Me.oc_VATSIMoption.Name = "oc_VATSIMoption"
        Me.oc_VATSIMoption.Size = New System.Drawing.Size(158, 18)
        Me.oc_VATSIMoption.TabIndex = 71
        Me.oc_VATSIMoption.Text = "Enable VATSIM Downloads"
        Me.ToolTip1.SetToolTip(Me.oc_VATSIMoption, "When Automatic Weather Downloads are enabled, this option will replace the depart" & _
                "ure and destitation METAR data from Contoso's servers with that from VATSIM servers " & _
                "- requires a Flight Plan")
        Me.oc_VATSIMoption.UseVisualStyleBackColor = False
        '
        'ol_DynamicRateofChange
        '
        Me.ol_DynamicRateofChange.AutoSize = True
        Me.ol_DynamicRateofChange.BackColor = System.Drawing.Color.Transparent
        Me.ol_DynamicRateofChange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_DynamicRateofChange.Location = New System.Drawing.Point(167, 130)
        Me.ol_DynamicRateofChange.Name = "ol_DynamicRateofChange"
        Me.ol_DynamicRateofChange.Size = New System.Drawing.Size(26, 14)
        Me.ol_DynamicRateofChange.TabIndex = 70
        Me.ol_DynamicRateofChange.Text = "0 %"
        Me.ol_DynamicRateofChange.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(8, 130)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(126, 14)
        Me.Label6.TabIndex = 69
        Me.Label6.Text = "Dynamic Rate of Change"
        '
        'os_DynamicRateofChange
        '
        Me.os_DynamicRateofChange.BackColor = System.Drawing.Color.Transparent
        Me.os_DynamicRateofChange.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_DynamicRateofChange.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_DynamicRateofChange.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_DynamicRateofChange.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_DynamicRateofChange.IndentHeight = 6
        Me.os_DynamicRateofChange.IndentWidth = 6
        Me.os_DynamicRateofChange.LargeChange = 2
        Me.os_DynamicRateofChange.Location = New System.Drawing.Point(6, 138)
        Me.os_DynamicRateofChange.Maximum = 100
        Me.os_DynamicRateofChange.Minimum = 0
        Me.os_DynamicRateofChange.Name = "os_DynamicRateofChange"
        Me.os_DynamicRateofChange.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_DynamicRateofChange.Size = New System.Drawing.Size(195, 46)
        Me.os_DynamicRateofChange.SmallChange = 1
        Me.os_DynamicRateofChange.TabIndex = 68
        Me.os_DynamicRateofChange.Text = "DraroFenTrackBar1"
        Me.os_DynamicRateofChange.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_DynamicRateofChange.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_DynamicRateofChange.TickFrequency = 25
        Me.os_DynamicRateofChange.TickHeight = 4
        Me.os_DynamicRateofChange.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_DynamicRateofChange, "Adjusts FSX's dynamic weather changes (as experienced between ASX weather updates)")
        Me.os_DynamicRateofChange.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_DynamicRateofChange.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_DynamicRateofChange.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_DynamicRateofChange.TrackLineHeight = 3
        Me.os_DynamicRateofChange.Value = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(16, 79)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 14)
        Me.Label1.TabIndex = 67
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.AliceBlue
        Me.btn_Cancel.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonDefaultImage = ZalneNorControls.DraroFenButton.EmbeddedStruct.None
        Me.btn_Cancel.ButtonImageDisabled = CType(resources.GetObject("btn_Cancel.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Cancel.ButtonImageDown = CType(resources.GetObject("btn_Cancel.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Cancel.ButtonImageNormal = CType(resources.GetObject("btn_Cancel.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Cancel.ButtonImageOver = CType(resources.GetObject("btn_Cancel.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Cancel.ButtonShadowOffset = 0
        Me.btn_Cancel.ButtonStyleIsImage = True
        Me.btn_Cancel.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.IconImage = CType(resources.GetObject("btn_Cancel.IconImage"), System.Drawing.Icon)
        Me.btn_Cancel.IconPaddingX = 8
        Me.btn_Cancel.IconPaddingY = 0
        Me.btn_Cancel.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Size16x16
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Cancel.ImagePaddingX = 0
        Me.btn_Cancel.ImagePaddingY = 0
        Me.btn_Cancel.Location = New System.Drawing.Point(482, 541)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(83, 23)
        Me.btn_Cancel.SizeToLabel = False
        Me.btn_Cancel.TabIndex = 168
        Me.btn_Cancel.Text = "Cancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn_Cancel.TextColorDefault = System.Drawing.Color.White
        Me.btn_Cancel.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Cancel.TextColorHover = System.Drawing.Color.White
        Me.btn_Cancel.TextColorNormal = System.Drawing.Color.White
        Me.btn_Cancel.TextPaddingX = 5
        Me.btn_Cancel.TextPaddingY = 4
        Me.btn_Cancel.TextShadowOffset = 0
        Me.ToolTip1.SetToolTip(Me.btn_Cancel, "Cancel any changes (immediately reloads last applied settings)")
        '
        'btn_Apply
        '
        Me.btn_Apply.BackColor = System.Drawing.Color.AliceBlue
        Me.btn_Apply.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Apply.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Apply.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Apply.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Apply.ButtonDefaultImage = ZalneNorControls.DraroFenButton.EmbeddedStruct.None
        Me.btn_Apply.ButtonImageDisabled = CType(resources.GetObject("btn_Apply.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Apply.ButtonImageDown = CType(resources.GetObject("btn_Apply.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Apply.ButtonImageNormal = CType(resources.GetObject("btn_Apply.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Apply.ButtonImageOver = CType(resources.GetObject("btn_Apply.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Apply.ButtonShadowOffset = 0
        Me.btn_Apply.ButtonStyleIsImage = True
        Me.btn_Apply.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Apply.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Apply.IconImage = CType(resources.GetObject("btn_Apply.IconImage"), System.Drawing.Icon)
        Me.btn_Apply.IconPaddingX = 8
        Me.btn_Apply.IconPaddingY = 0
        Me.btn_Apply.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Size16x16
        Me.btn_Apply.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.btn_Apply.ImagePaddingX = 0
        Me.btn_Apply.ImagePaddingY = 0
        Me.btn_Apply.Location = New System.Drawing.Point(607, 541)
        Me.btn_Apply.Name = "btn_Apply"
        Me.btn_Apply.Size = New System.Drawing.Size(83, 23)
        Me.btn_Apply.SizeToLabel = False
        Me.btn_Apply.TabIndex = 169
        Me.btn_Apply.Text = "Apply"
        Me.btn_Apply.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn_Apply.TextColorDefault = System.Drawing.Color.White
        Me.btn_Apply.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Apply.TextColorHover = System.Drawing.Color.White
        Me.btn_Apply.TextColorNormal = System.Drawing.Color.White
        Me.btn_Apply.TextPaddingX = 8
        Me.btn_Apply.TextPaddingY = 4
        Me.btn_Apply.TextShadowOffset = 0
        Me.ToolTip1.SetToolTip(Me.btn_Apply, "Apply the chosen settings (immediately applies)")
        '
        'Btn_LoadDefaultOptions
        '
        Me.Btn_LoadDefaultOptions.BackColor = System.Drawing.Color.AliceBlue
        Me.Btn_LoadDefaultOptions.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Btn_LoadDefaultOptions.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Btn_LoadDefaultOptions.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Btn_LoadDefaultOptions.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Btn_LoadDefaultOptions.ButtonDefaultImage = ZalneNorControls.DraroFenButton.EmbeddedStruct.None
        Me.Btn_LoadDefaultOptions.ButtonImageDisabled = CType(resources.GetObject("Btn_LoadDefaultOptions.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.Btn_LoadDefaultOptions.ButtonImageDown = CType(resources.GetObject("Btn_LoadDefaultOptions.ButtonImageDown"), System.Drawing.Bitmap)
        Me.Btn_LoadDefaultOptions.ButtonImageNormal = CType(resources.GetObject("Btn_LoadDefaultOptions.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.Btn_LoadDefaultOptions.ButtonImageOver = CType(resources.GetObject("Btn_LoadDefaultOptions.ButtonImageOver"), System.Drawing.Bitmap)
        Me.Btn_LoadDefaultOptions.ButtonShadowOffset = 0
        Me.Btn_LoadDefaultOptions.ButtonStyleIsImage = True
        Me.Btn_LoadDefaultOptions.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_LoadDefaultOptions.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Btn_LoadDefaultOptions.IconImage = CType(resources.GetObject("Btn_LoadDefaultOptions.IconImage"), System.Drawing.Icon)
        Me.Btn_LoadDefaultOptions.IconPaddingX = 8
        Me.Btn_LoadDefaultOptions.IconPaddingY = 0
        Me.Btn_LoadDefaultOptions.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Size16x16
        Me.Btn_LoadDefaultOptions.ImageAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Btn_LoadDefaultOptions.ImagePaddingX = 0
        Me.Btn_LoadDefaultOptions.ImagePaddingY = 0
        Me.Btn_LoadDefaultOptions.Location = New System.Drawing.Point(254, 541)
        Me.Btn_LoadDefaultOptions.Name = "Btn_LoadDefaultOptions"
        Me.Btn_LoadDefaultOptions.Size = New System.Drawing.Size(161, 23)
        Me.Btn_LoadDefaultOptions.SizeToLabel = False
        Me.Btn_LoadDefaultOptions.TabIndex = 170
        Me.Btn_LoadDefaultOptions.Text = "Reset To Defaults"
        Me.Btn_LoadDefaultOptions.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.Btn_LoadDefaultOptions.TextColorDefault = System.Drawing.Color.White
        Me.Btn_LoadDefaultOptions.TextColorDisabled = System.Drawing.Color.DimGray
        Me.Btn_LoadDefaultOptions.TextColorHover = System.Drawing.Color.White
        Me.Btn_LoadDefaultOptions.TextColorNormal = System.Drawing.Color.White
        Me.Btn_LoadDefaultOptions.TextPaddingX = 5
        Me.Btn_LoadDefaultOptions.TextPaddingY = 4
        Me.Btn_LoadDefaultOptions.TextShadowOffset = 0
        Me.ToolTip1.SetToolTip(Me.Btn_LoadDefaultOptions, "Click to reset all options to recommended defaults")
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.oc_CreateVirtualStations)
        Me.GroupBox3.Controls.Add(Me.oc_EnhanceRouteCoverage)
        Me.GroupBox3.Controls.Add(Me.oc_DepictHurricanes)
        Me.GroupBox3.Controls.Add(Me.ol_WakeStrength)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.os_WakeStrength)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.Label21)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.Label30)
        Me.GroupBox3.Controls.Add(Me.Label33)
        Me.GroupBox3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox3.Location = New System.Drawing.Point(25, 205)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(208, 171)
        Me.GroupBox3.TabIndex = 76
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Effects and Enhancements"
        '
        'oc_CreateVirtualStations
        '
        Me.oc_CreateVirtualStations.AutoSize = True
        Me.oc_CreateVirtualStations.BackColor = System.Drawing.Color.Transparent
        Me.oc_CreateVirtualStations.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_CreateVirtualStations.Location = New System.Drawing.Point(16, 104)
        Me.oc_CreateVirtualStations.Name = "oc_CreateVirtualStations"
        Me.oc_CreateVirtualStations.Size = New System.Drawing.Size(134, 18)
        Me.oc_CreateVirtualStations.TabIndex = 79
        Me.oc_CreateVirtualStations.Text = "Create Virtual Stations"
        Me.ToolTip1.SetToolTip(Me.oc_CreateVirtualStations, "When checked, virtual stations that fill gaps between FSX's wx stations will be g" & _
                "enerated (may cause performance hit and possible wind shifts in certain situtatio" & _
                "ns)")
        Me.oc_CreateVirtualStations.UseVisualStyleBackColor = False
        '
        'oc_EnhanceRouteCoverage
        '
        Me.oc_EnhanceRouteCoverage.AutoSize = True
        Me.oc_EnhanceRouteCoverage.BackColor = System.Drawing.Color.Transparent
        Me.oc_EnhanceRouteCoverage.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_EnhanceRouteCoverage.Location = New System.Drawing.Point(16, 124)
        Me.oc_EnhanceRouteCoverage.Name = "oc_EnhanceRouteCoverage"
        Me.oc_EnhanceRouteCoverage.Size = New System.Drawing.Size(149, 18)
        Me.oc_EnhanceRouteCoverage.TabIndex = 78
        Me.oc_EnhanceRouteCoverage.Text = "Enhance Route Coverage"
        Me.ToolTip1.SetToolTip(Me.oc_EnhanceRouteCoverage, "When checked, virtual stations along your route will be generated to reinforce th" & _
                "e appropriate weather (may cause performance hit and possible wind shifts in some" & _
                " situations)")
        Me.oc_EnhanceRouteCoverage.UseVisualStyleBackColor = False
        '
        'oc_DepictHurricanes
        '
        Me.oc_DepictHurricanes.AutoSize = True
        Me.oc_DepictHurricanes.BackColor = System.Drawing.Color.Transparent
        Me.oc_DepictHurricanes.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_DepictHurricanes.Location = New System.Drawing.Point(16, 84)
        Me.oc_DepictHurricanes.Name = "oc_DepictHurricanes"
        Me.oc_DepictHurricanes.Size = New System.Drawing.Size(112, 18)
        Me.oc_DepictHurricanes.TabIndex = 77
        Me.oc_DepictHurricanes.Text = "Depict Hurricanes"
        Me.ToolTip1.SetToolTip(Me.oc_DepictHurricanes, "This depicts hurricanes using real data and live conditions (works with live or h" & _
                "istorical data) - uncheck this to prevent hurricane depiction")
        Me.oc_DepictHurricanes.UseVisualStyleBackColor = False
        '
        'ol_WakeStrength
        '
        Me.ol_WakeStrength.AutoSize = True
        Me.ol_WakeStrength.BackColor = System.Drawing.Color.Transparent
        Me.ol_WakeStrength.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ol_WakeStrength.Location = New System.Drawing.Point(170, 30)
        Me.ol_WakeStrength.Name = "ol_WakeStrength"
        Me.ol_WakeStrength.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.ol_WakeStrength.Size = New System.Drawing.Size(26, 14)
        Me.ol_WakeStrength.TabIndex = 71
        Me.ol_WakeStrength.Text = "0 %"
        Me.ol_WakeStrength.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(8, 30)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(135, 14)
        Me.Label12.TabIndex = 69
        Me.Label12.Text = "Wake Turbulence Strength"
        '
        'os_WakeStrength
        '
        Me.os_WakeStrength.BackColor = System.Drawing.Color.Transparent
        Me.os_WakeStrength.BorderColor = System.Drawing.SystemColors.ActiveBorder
        Me.os_WakeStrength.BorderStyle = ZalneNorControls.DraroFenBorderStyle.Solid
        Me.os_WakeStrength.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.os_WakeStrength.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.os_WakeStrength.IndentHeight = 6
        Me.os_WakeStrength.IndentWidth = 6
        Me.os_WakeStrength.LargeChange = 2
        Me.os_WakeStrength.Location = New System.Drawing.Point(7, 38)
        Me.os_WakeStrength.Maximum = 100
        Me.os_WakeStrength.Minimum = 0
        Me.os_WakeStrength.Name = "os_WakeStrength"
        Me.os_WakeStrength.Orientation = System.Windows.Forms.Orientation.Horizontal
        Me.os_WakeStrength.Size = New System.Drawing.Size(195, 46)
        Me.os_WakeStrength.SmallChange = 1
        Me.os_WakeStrength.TabIndex = 76
        Me.os_WakeStrength.Text = "DraroFenTrackBar1"
        Me.os_WakeStrength.TextTickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.os_WakeStrength.TickColor = System.Drawing.Color.FromArgb(CType(CType(148, Byte), Integer), CType(CType(146, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.os_WakeStrength.TickFrequency = 25
        Me.os_WakeStrength.TickHeight = 4
        Me.os_WakeStrength.TickStyle = System.Windows.Forms.TickStyle.BottomRight
        Me.ToolTip1.SetToolTip(Me.os_WakeStrength, "This sets the overall strength of wake turbulence (set to 0 to disable)")
        Me.os_WakeStrength.TrackerColor = System.Drawing.Color.FromArgb(CType(CType(24, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(198, Byte), Integer))
        Me.os_WakeStrength.TrackerSize = New System.Drawing.Size(16, 16)
        Me.os_WakeStrength.TrackLineColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(93, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.os_WakeStrength.TrackLineHeight = 3
        Me.os_WakeStrength.Value = 5
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(18, 63)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(0, 14)
        Me.Label18.TabIndex = 70
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label21.Location = New System.Drawing.Point(18, 62)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(0, 14)
        Me.Label21.TabIndex = 67
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.BackColor = System.Drawing.Color.Transparent
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label27.Location = New System.Drawing.Point(18, 290)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(0, 14)
        Me.Label27.TabIndex = 63
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.BackColor = System.Drawing.Color.Transparent
        Me.Label30.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label30.Location = New System.Drawing.Point(18, 171)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(0, 14)
        Me.Label30.TabIndex = 55
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label33.Location = New System.Drawing.Point(18, 230)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(0, 14)
        Me.Label33.TabIndex = 59
        '
        'GroupBox_XGraphics
        '
        Me.GroupBox_XGraphics.BackColor = System.Drawing.Color.White
        Me.GroupBox_XGraphics.Controls.Add(Me.lbl_xgraphics)
        Me.GroupBox_XGraphics.Controls.Add(Me.oc_SkyScapeStratus)
        Me.GroupBox_XGraphics.Controls.Add(Me.oc_EnableSkyScapeMode)
        Me.GroupBox_XGraphics.Controls.Add(Me.Label42)
        Me.GroupBox_XGraphics.Controls.Add(Me.Label45)
        Me.GroupBox_XGraphics.Controls.Add(Me.Label46)
        Me.GroupBox_XGraphics.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold)
        Me.GroupBox_XGraphics.ForeColor = System.Drawing.Color.SteelBlue
        Me.GroupBox_XGraphics.Location = New System.Drawing.Point(25, 382)
        Me.GroupBox_XGraphics.Name = "GroupBox_XGraphics"
        Me.GroupBox_XGraphics.Size = New System.Drawing.Size(208, 153)
        Me.GroupBox_XGraphics.TabIndex = 80
        Me.GroupBox_XGraphics.TabStop = False
        Me.GroupBox_XGraphics.Text = "X Graphics Integration"
        '
        'lbl_xgraphics
        '
        Me.lbl_xgraphics.BackColor = System.Drawing.Color.Transparent
        Me.lbl_xgraphics.Font = New System.Drawing.Font("Arial", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_xgraphics.Location = New System.Drawing.Point(16, 70)
        Me.lbl_xgraphics.Name = "lbl_xgraphics"
        Me.lbl_xgraphics.Size = New System.Drawing.Size(180, 47)
        Me.lbl_xgraphics.TabIndex = 80
        Me.lbl_xgraphics.Text = "Please see documentation for details on X Graphics integration features"
        '
        'oc_SkyScapeStratus
        '
        Me.oc_SkyScapeStratus.AutoSize = True
        Me.oc_SkyScapeStratus.BackColor = System.Drawing.Color.Transparent
        Me.oc_SkyScapeStratus.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_SkyScapeStratus.Location = New System.Drawing.Point(16, 37)
        Me.oc_SkyScapeStratus.Name = "oc_SkyScapeStratus"
        Me.oc_SkyScapeStratus.Size = New System.Drawing.Size(154, 18)
        Me.oc_SkyScapeStratus.TabIndex = 79
        Me.oc_SkyScapeStratus.Text = "Use SkyScape For Stratus"
        Me.ToolTip1.SetToolTip(Me.oc_SkyScapeStratus, "When checked, SkyScape layers will be used instead of normally generated stratus l" & _
                "ayers - WARNING: Only use this with X Graphics cloud textures")
        Me.oc_SkyScapeStratus.UseVisualStyleBackColor = False
        '
        'oc_EnableSkyScapeMode
        '
        Me.oc_EnableSkyScapeMode.AutoSize = True
        Me.oc_EnableSkyScapeMode.BackColor = System.Drawing.Color.Transparent
        Me.oc_EnableSkyScapeMode.Checked = True
        Me.oc_EnableSkyScapeMode.CheckState = System.Windows.Forms.CheckState.Checked
        Me.oc_EnableSkyScapeMode.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.oc_EnableSkyScapeMode.Location = New System.Drawing.Point(16, 17)
        Me.oc_EnableSkyScapeMode.Name = "oc_EnableSkyScapeMode"
        Me.oc_EnableSkyScapeMode.Size = New System.Drawing.Size(139, 18)
        Me.oc_EnableSkyScapeMode.TabIndex = 77
        Me.oc_EnableSkyScapeMode.Text = "Enable SkyScape Mode"
        Me.ToolTip1.SetToolTip(Me.oc_EnableSkyScapeMode, "SkyScape mode will use 2D Cirrostratus and Cirrocumulus layers for all cirrus clo" & _
                "ud depiction (must install textures from X Graphics!).  WARNING: Only use this w" & _
                "ith X Graphics cloud textures")
        Me.oc_EnableSkyScapeMode.UseVisualStyleBackColor = False
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.BackColor = System.Drawing.Color.Transparent
        Me.Label42.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label42.Location = New System.Drawing.Point(18, 290)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(0, 14)
        Me.Label42.TabIndex = 63
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.BackColor = System.Drawing.Color.Transparent
        Me.Label45.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label45.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label45.Location = New System.Drawing.Point(18, 171)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(0, 14)
        Me.Label45.TabIndex = 55
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.BackColor = System.Drawing.Color.Transparent
        Me.Label46.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.ForeColor = System.Drawing.Color.FromArgb(CType(CType(123, Byte), Integer), CType(CType(125, Byte), Integer), CType(CType(123, Byte), Integer))
        Me.Label46.Location = New System.Drawing.Point(18, 230)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(0, 14)
        Me.Label46.TabIndex = 59
        '
        'ToolTip1
        '
        Me.ToolTip1.AutomaticDelay = 400
        Me.ToolTip1.AutoPopDelay = 3000
        Me.ToolTip1.InitialDelay = 400
        Me.ToolTip1.OwnerDraw = True
        Me.ToolTip1.ReshowDelay = 80
        Me.ToolTip1.ShowAlways = True
        Me.ToolTip1.UseAnimation = False
        Me.ToolTip1.UseFading = False
        '
        'Configuration_Control
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Controls.Add(Me.GroupBox_XGraphics)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Btn_LoadDefaultOptions)
        Me.Controls.Add(Me.btn_Apply)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox1)
        Me.DoubleBuffered = True
        Me.Name = "Configuration_Control"
        Me.Size = New System.Drawing.Size(723, 571)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox_XGraphics.ResumeLayout(False)
        Me.GroupBox_XGraphics.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class
