<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class Msg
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Msg))
        Me.btn_OK = New ZalneNorControls.DraroFenButton()
        Me.btn_Cancel = New ZalneNorControls.DraroFenButton()
        Me.lbl_Header = New System.Windows.Forms.Label()
        Me.lbl_Message = New System.Windows.Forms.Label()
        Me.pic_Icon = New System.Windows.Forms.PictureBox()
        CType(Me.pic_Icon, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btn_OK
        '
        Me.btn_OK.BackColor = System.Drawing.Color.Transparent
        Me.btn_OK.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_OK.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_OK.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_OK.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_OK.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_OK.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_OK.ButtonImageDisabled = Nothing
        Me.btn_OK.ButtonImageDown = Nothing
        Me.btn_OK.ButtonImageNormal = CType(resources.GetObject("btn_OK.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_OK.ButtonImageOver = Nothing
        Me.btn_OK.ButtonShadowOffset = 0
        Me.btn_OK.ButtonStyleIsImage = False
        Me.btn_OK.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_OK.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OK.IconImage = CType(resources.GetObject("btn_OK.IconImage"), System.Drawing.Icon)
        Me.btn_OK.IconPaddingX = 8
        Me.btn_OK.IconPaddingY = 0
        Me.btn_OK.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Small16x16
        Me.btn_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_OK.ImagePaddingX = 0
        Me.btn_OK.ImagePaddingY = 0
        Me.btn_OK.Location = New System.Drawing.Point(201, 182)
        Me.btn_OK.Name = "btn_OK"
        Me.btn_OK.Size = New System.Drawing.Size(75, 23)
        Me.btn_OK.SizeToLabel = False
        Me.btn_OK.TabIndex = 0
        Me.btn_OK.Text = "&OK"
        Me.btn_OK.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_OK.TextColorDefault = System.Drawing.Color.White
        Me.btn_OK.TextColorDisabled = System.Drawing.Color.Black
        Me.btn_OK.TextColorHover = System.Drawing.Color.Yellow
        Me.btn_OK.TextColorNormal = System.Drawing.Color.White
        Me.btn_OK.TextPaddingX = 17
        Me.btn_OK.TextPaddingY = 0
        Me.btn_OK.TextShadowOffset = 0
        '
        'btn_Cancel
        '
        Me.btn_Cancel.BackColor = System.Drawing.Color.Transparent
        Me.btn_Cancel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Cancel.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.btn_Cancel.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_Cancel.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_Cancel.ButtonImageDisabled = Nothing
        Me.btn_Cancel.ButtonImageDown = Nothing
        Me.btn_Cancel.ButtonImageNormal = CType(resources.GetObject("btn_Cancel.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_Cancel.ButtonImageOver = Nothing
        Me.btn_Cancel.ButtonShadowOffset = 0
        Me.btn_Cancel.ButtonStyleIsImage = False
        Me.btn_Cancel.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_Cancel.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.IconImage = CType(resources.GetObject("btn_Cancel.IconImage"), System.Drawing.Icon)
        Me.btn_Cancel.IconPaddingX = 4
        Me.btn_Cancel.IconPaddingY = 0
        Me.btn_Cancel.IconSize = ZalneNorControls.DraroFenButton.IconSizes.Small16x16
        Me.btn_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_Cancel.ImagePaddingX = 0
        Me.btn_Cancel.ImagePaddingY = 0
        Me.btn_Cancel.Location = New System.Drawing.Point(282, 182)
        Me.btn_Cancel.Name = "btn_Cancel"
        Me.btn_Cancel.Size = New System.Drawing.Size(75, 23)
        Me.btn_Cancel.SizeToLabel = False
        Me.btn_Cancel.TabIndex = 1
        Me.btn_Cancel.Text = "&Cancel"
        Me.btn_Cancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btn_Cancel.TextColorDefault = System.Drawing.Color.White
        Me.btn_Cancel.TextColorDisabled = System.Drawing.Color.Black
        Me.btn_Cancel.TextColorHover = System.Drawing.Color.Yellow
        Me.btn_Cancel.TextColorNormal = System.Drawing.Color.White
        Me.btn_Cancel.TextPaddingX = 0
        Me.btn_Cancel.TextPaddingY = 0
        Me.btn_Cancel.TextShadowOffset = 0
        '
        'lbl_Header
        '
        Me.lbl_Header.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Header.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Header.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_Header.Location = New System.Drawing.Point(44, 23)
        Me.lbl_Header.Name = "lbl_Header"
        Me.lbl_Header.Size = New System.Drawing.Size(313, 41)
        Me.lbl_Header.TabIndex = 2
        Me.lbl_Header.Text = "ZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZZ"
        Me.lbl_Header.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lbl_Message
        '
        Me.lbl_Message.BackColor = System.Drawing.Color.Transparent
        Me.lbl_Message.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_Message.ForeColor = System.Drawing.Color.SteelBlue
        Me.lbl_Message.Location = New System.Drawing.Point(156, 64)
        Me.lbl_Message.Name = "lbl_Message"
        Me.lbl_Message.Size = New System.Drawing.Size(201, 115)
        Me.lbl_Message.TabIndex = 3
        Me.lbl_Message.Text = "Label1"
        '
        'pic_Icon
        '
        Me.pic_Icon.BackColor = System.Drawing.Color.Transparent
        Me.pic_Icon.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.pic_Icon.InitialImage = CType(resources.GetObject("pic_Icon.InitialImage"), System.Drawing.Image)
        Me.pic_Icon.Location = New System.Drawing.Point(40, 64)
        Me.pic_Icon.Name = "pic_Icon"
        Me.pic_Icon.Size = New System.Drawing.Size(110, 110)
        Me.pic_Icon.TabIndex = 4
        Me.pic_Icon.TabStop = False
        '
        'Msg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.SlateGray
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(402, 226)
        Me.Controls.Add(Me.pic_Icon)
        Me.Controls.Add(Me.lbl_Message)
        Me.Controls.Add(Me.lbl_Header)
        Me.Controls.Add(Me.btn_Cancel)
        Me.Controls.Add(Me.btn_OK)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Msg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XEngine Message Box"
        Me.TransparencyKey = System.Drawing.Color.SlateGray
        CType(Me.pic_Icon, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btn_OK As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_Cancel As ZalneNorControls.DraroFenButton
    Friend WithEvents lbl_Header As System.Windows.Forms.Label
    Friend WithEvents lbl_Message As System.Windows.Forms.Label
    Friend WithEvents pic_Icon As System.Windows.Forms.PictureBox
End Class
