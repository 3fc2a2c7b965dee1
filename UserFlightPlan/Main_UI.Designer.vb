<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main_UI
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main_UI))
        Me.txtDeptID = New System.Windows.Forms.TextBox
        Me.txtDestID = New System.Windows.Forms.TextBox
        Me.txtAltID = New System.Windows.Forms.TextBox
        Me.txtSpeed = New System.Windows.Forms.TextBox
        Me.txtCruiseAlt = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.lblProcess = New System.Windows.Forms.Label
        Me.btn_Import = New ZalneNorControls.DraroFenButton
        Me.btn_Process = New ZalneNorControls.DraroFenButton
        Me.btn_Close = New ZalneNorControls.DraroFenButton
        Me.btn_Clear = New ZalneNorControls.DraroFenButton
        Me.SuspendLayout()
        '
        'txtDeptID
        '
        Me.txtDeptID.Location = New System.Drawing.Point(156, 39)
        Me.txtDeptID.Name = "txtDeptID"
        Me.txtDeptID.Size = New System.Drawing.Size(218, 21)
        Me.txtDeptID.TabIndex = 3
        '
        'txtDestID
        '
        Me.txtDestID.Location = New System.Drawing.Point(156, 73)
        Me.txtDestID.Name = "txtDestID"
        Me.txtDestID.Size = New System.Drawing.Size(218, 21)
        Me.txtDestID.TabIndex = 4
        '
        'txtAltID
        '
        Me.txtAltID.Location = New System.Drawing.Point(156, 105)
        Me.txtAltID.Name = "txtAltID"
        Me.txtAltID.Size = New System.Drawing.Size(218, 21)
        Me.txtAltID.TabIndex = 5
        '
        'txtSpeed
        '
        Me.txtSpeed.Location = New System.Drawing.Point(156, 137)
        Me.txtSpeed.Name = "txtSpeed"
        Me.txtSpeed.Size = New System.Drawing.Size(218, 21)
        Me.txtSpeed.TabIndex = 6
        '
        'txtCruiseAlt
        '
        Me.txtCruiseAlt.Location = New System.Drawing.Point(156, 168)
        Me.txtCruiseAlt.Name = "txtCruiseAlt"
        Me.txtCruiseAlt.Size = New System.Drawing.Size(218, 21)
        Me.txtCruiseAlt.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(55, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(92, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Departure ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(49, 76)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 13)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Destination ID"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(61, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(87, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Alternate ID"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(54, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Cruise Speed"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label5.Location = New System.Drawing.Point(43, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(103, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Cruise Altitude"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(446, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Knts"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(446, 51)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Feet"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'lblProcess
        '
        Me.lblProcess.AutoSize = True
        Me.lblProcess.ForeColor = System.Drawing.Color.White
        Me.lblProcess.Location = New System.Drawing.Point(258, 131)
        Me.lblProcess.Name = "lblProcess"
        Me.lblProcess.Size = New System.Drawing.Size(0, 13)
        Me.lblProcess.TabIndex = 15
        '
        'btn_Import
        '
        Me.btn_Import.BackColor = System.Drawing.Color.Transparent
        Me.btn_Import.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Import.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Import.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Import.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Import.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_Import.ButtonImageDisabled = CType(resources.GetObject("btn_Import.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Import.ButtonImageDown = CType(resources.GetObject("btn_Import.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Import.ButtonImageNormal = CType(resources.GetObject("btn_Import.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Import.ButtonImageOver = CType(resources.GetObject("btn_Import.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Import.ButtonShadowOffset = 0
        Me.btn_Import.ButtonStyleIsImage = True
        Me.btn_Import.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Import.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Import.IconImage = CType(resources.GetObject("btn_Import.IconImage"), System.Drawing.Icon)
        Me.btn_Import.IconPaddingX = 5
        Me.btn_Import.IconPaddingY = 0
        Me.btn_Import.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Large
        Me.btn_Import.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Import.ImagePaddingX = 0
        Me.btn_Import.ImagePaddingY = 0
        Me.btn_Import.Location = New System.Drawing.Point(136, 231)
        Me.btn_Import.Name = "btn_Import"
        Me.btn_Import.Size = New System.Drawing.Size(85, 23)
        Me.btn_Import.SizeToLabel = False
        Me.btn_Import.TabIndex = 16
        Me.btn_Import.Text = "Import"
        Me.btn_Import.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Import.TextColorDefault = System.Drawing.Color.White
        Me.btn_Import.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Import.TextColorHover = System.Drawing.Color.White
        Me.btn_Import.TextColorNormal = System.Drawing.Color.White
        Me.btn_Import.TextPaddingX = 8
        Me.btn_Import.TextPaddingY = 0
        Me.btn_Import.TextShadowOffset = 0
        '
        'btn_Process
        '
        Me.btn_Process.BackColor = System.Drawing.Color.Transparent
        Me.btn_Process.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Process.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Process.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Process.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Process.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_Process.ButtonImageDisabled = CType(resources.GetObject("btn_Process.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Process.ButtonImageDown = CType(resources.GetObject("btn_Process.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Process.ButtonImageNormal = CType(resources.GetObject("btn_Process.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Process.ButtonImageOver = CType(resources.GetObject("btn_Process.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Process.ButtonShadowOffset = 0
        Me.btn_Process.ButtonStyleIsImage = True
        Me.btn_Process.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Process.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.IconImage = CType(resources.GetObject("btn_Process.IconImage"), System.Drawing.Icon)
        Me.btn_Process.IconPaddingX = 5
        Me.btn_Process.IconPaddingY = 0
        Me.btn_Process.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Large
        Me.btn_Process.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Process.ImagePaddingX = 0
        Me.btn_Process.ImagePaddingY = 0
        Me.btn_Process.Location = New System.Drawing.Point(227, 231)
        Me.btn_Process.Name = "btn_Process"
        Me.btn_Process.Size = New System.Drawing.Size(85, 23)
        Me.btn_Process.SizeToLabel = False
        Me.btn_Process.TabIndex = 17
        Me.btn_Process.Text = "Process"
        Me.btn_Process.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Process.TextColorDefault = System.Drawing.Color.White
        Me.btn_Process.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Process.TextColorHover = System.Drawing.Color.White
        Me.btn_Process.TextColorNormal = System.Drawing.Color.White
        Me.btn_Process.TextPaddingX = 8
        Me.btn_Process.TextPaddingY = 0
        Me.btn_Process.TextShadowOffset = 0
        '
        'btn_Close
        '
        Me.btn_Close.BackColor = System.Drawing.Color.Transparent
        Me.btn_Close.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Close.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Close.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Close.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Close.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_Close.ButtonImageDisabled = CType(resources.GetObject("btn_Close.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Close.ButtonImageDown = CType(resources.GetObject("btn_Close.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Close.ButtonImageNormal = CType(resources.GetObject("btn_Close.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Close.ButtonImageOver = CType(resources.GetObject("btn_Close.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Close.ButtonShadowOffset = 0
        Me.btn_Close.ButtonStyleIsImage = True
        Me.btn_Close.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Close.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.IconImage = CType(resources.GetObject("btn_Close.IconImage"), System.Drawing.Icon)
        Me.btn_Close.IconPaddingX = 5
        Me.btn_Close.IconPaddingY = 0
        Me.btn_Close.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Large
        Me.btn_Close.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Close.ImagePaddingX = 0
        Me.btn_Close.ImagePaddingY = 0
        Me.btn_Close.Location = New System.Drawing.Point(318, 231)
        Me.btn_Close.Name = "btn_Close"
        Me.btn_Close.Size = New System.Drawing.Size(85, 23)
        Me.btn_Close.SizeToLabel = False
        Me.btn_Close.TabIndex = 18
        Me.btn_Close.Text = "Close"
        Me.btn_Close.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Close.TextColorDefault = System.Drawing.Color.White
        Me.btn_Close.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Close.TextColorHover = System.Drawing.Color.White
        Me.btn_Close.TextColorNormal = System.Drawing.Color.White
        Me.btn_Close.TextPaddingX = 12
        Me.btn_Close.TextPaddingY = 0
        Me.btn_Close.TextShadowOffset = 0
        '
        'btn_Clear
        '
        Me.btn_Clear.BackColor = System.Drawing.Color.Transparent
        Me.btn_Clear.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Clear.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Clear.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Clear.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Clear.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_Clear.ButtonImageDisabled = CType(resources.GetObject("btn_Clear.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_Clear.ButtonImageDown = CType(resources.GetObject("btn_Clear.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_Clear.ButtonImageNormal = CType(resources.GetObject("btn_Clear.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Clear.ButtonImageOver = CType(resources.GetObject("btn_Clear.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_Clear.ButtonShadowOffset = 0
        Me.btn_Clear.ButtonStyleIsImage = True
        Me.btn_Clear.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Clear.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.IconImage = CType(resources.GetObject("btn_Clear.IconImage"), System.Drawing.Icon)
        Me.btn_Clear.IconPaddingX = 5
        Me.btn_Clear.IconPaddingY = 0
        Me.btn_Clear.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Large
        Me.btn_Clear.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Clear.ImagePaddingX = 0
        Me.btn_Clear.ImagePaddingY = 0
        Me.btn_Clear.Location = New System.Drawing.Point(318, 200)
        Me.btn_Clear.Name = "btn_Clear"
        Me.btn_Clear.Size = New System.Drawing.Size(85, 23)
        Me.btn_Clear.SizeToLabel = False
        Me.btn_Clear.TabIndex = 19
        Me.btn_Clear.Text = "Clear"
        Me.btn_Clear.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Clear.TextColorDefault = System.Drawing.Color.White
        Me.btn_Clear.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_Clear.TextColorHover = System.Drawing.Color.White
        Me.btn_Clear.TextColorNormal = System.Drawing.Color.White
        Me.btn_Clear.TextPaddingX = 12
        Me.btn_Clear.TextPaddingY = 0
        Me.btn_Clear.TextShadowOffset = 0
        '
        'Main_UI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(430, 280)
        Me.Controls.Add(Me.btn_Clear)
        Me.Controls.Add(Me.btn_Close)
        Me.Controls.Add(Me.btn_Process)
        Me.Controls.Add(Me.btn_Import)
        Me.Controls.Add(Me.lblProcess)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtCruiseAlt)
        Me.Controls.Add(Me.txtSpeed)
        Me.Controls.Add(Me.txtAltID)
        Me.Controls.Add(Me.txtDestID)
        Me.Controls.Add(Me.txtDeptID)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Main_UI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Flight Plan"
        Me.TransparencyKey = System.Drawing.Color.SlateGray
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtDeptID As System.Windows.Forms.TextBox
    Friend WithEvents txtDestID As System.Windows.Forms.TextBox
    Friend WithEvents txtAltID As System.Windows.Forms.TextBox
    Friend WithEvents txtSpeed As System.Windows.Forms.TextBox
    Friend WithEvents txtCruiseAlt As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents lblProcess As System.Windows.Forms.Label
    Friend WithEvents btn_Import As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Process As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Close As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Clear As ZalneNorControls.DraroFenButton
End Class
