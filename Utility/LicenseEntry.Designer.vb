<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseEntry
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LicenseEntry))
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.btn_cancel = New ZalneNorControls.DraroFenButton
        Me.btn_ok = New ZalneNorControls.DraroFenButton
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.ForeColor = System.Drawing.Color.SteelBlue
        Me.TextBox1.Location = New System.Drawing.Point(26, 60)
        Me.TextBox1.MaxLength = 30
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(68, 21)
        Me.TextBox1.TabIndex = 0
        '
        'TextBox2
        '
        Me.TextBox2.ForeColor = System.Drawing.Color.SteelBlue
        Me.TextBox2.Location = New System.Drawing.Point(101, 60)
        Me.TextBox2.MaxLength = 6
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(68, 21)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox3
        '
        Me.TextBox3.ForeColor = System.Drawing.Color.SteelBlue
        Me.TextBox3.Location = New System.Drawing.Point(177, 60)
        Me.TextBox3.MaxLength = 6
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(68, 21)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox4
        '
        Me.TextBox4.ForeColor = System.Drawing.Color.SteelBlue
        Me.TextBox4.Location = New System.Drawing.Point(253, 60)
        Me.TextBox4.MaxLength = 6
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(68, 21)
        Me.TextBox4.TabIndex = 3
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(22, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 31)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Please enter the license key provided during your software purchase:"
        '
        'btn_cancel
        '
        Me.btn_cancel.BackColor = System.Drawing.Color.White
        Me.btn_cancel.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_cancel.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.btn_cancel.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_cancel.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_cancel.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_cancel.ButtonImageDisabled = CType(resources.GetObject("btn_cancel.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_cancel.ButtonImageDown = CType(resources.GetObject("btn_cancel.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_cancel.ButtonImageNormal = CType(resources.GetObject("btn_cancel.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_cancel.ButtonImageOver = CType(resources.GetObject("btn_cancel.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_cancel.ButtonShadowOffset = 0
        Me.btn_cancel.ButtonStyleIsImage = True
        Me.btn_cancel.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cancel.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.IconImage = CType(resources.GetObject("btn_cancel.IconImage"), System.Drawing.Icon)
        Me.btn_cancel.IconPaddingX = 6
        Me.btn_cancel.IconPaddingY = 1
        Me.btn_cancel.IconSize = ZalneNorControls.DraroFenButton.IconSizes.S24X24
        Me.btn_cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_cancel.ImagePaddingX = 0
        Me.btn_cancel.ImagePaddingY = 0
        Me.btn_cancel.Location = New System.Drawing.Point(244, 95)
        Me.btn_cancel.Name = "btn_cancel"
        Me.btn_cancel.Size = New System.Drawing.Size(77, 25)
        Me.btn_cancel.SizeToLabel = False
        Me.btn_cancel.TabIndex = 138
        Me.btn_cancel.Text = "Cancel"
        Me.btn_cancel.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn_cancel.TextColorDefault = System.Drawing.Color.White
        Me.btn_cancel.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_cancel.TextColorHover = System.Drawing.Color.White
        Me.btn_cancel.TextColorNormal = System.Drawing.Color.White
        Me.btn_cancel.TextPaddingX = 10
        Me.btn_cancel.TextPaddingY = 4
        Me.btn_cancel.TextShadowOffset = 0
        '
        'btn_ok
        '
        Me.btn_ok.BackColor = System.Drawing.Color.White
        Me.btn_ok.ButtonColorDefault = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_ok.ButtonColorDisabled = System.Drawing.Color.FromArgb(CType(CType(132, Byte), Integer), CType(CType(130, Byte), Integer), CType(CType(132, Byte), Integer))
        Me.btn_ok.ButtonColorHover = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_ok.ButtonColorNormal = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(162, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.btn_ok.ButtonDefaultImage = CType(0, ZalneNorControls.DraroFenButton.EmbeddedStruct)
        Me.btn_ok.ButtonImageDisabled = CType(resources.GetObject("btn_ok.ButtonImageDisabled"), System.Drawing.Bitmap)
        Me.btn_ok.ButtonImageDown = CType(resources.GetObject("btn_ok.ButtonImageDown"), System.Drawing.Bitmap)
        Me.btn_ok.ButtonImageNormal = CType(resources.GetObject("btn_ok.ButtonImageNormal"), System.Drawing.Bitmap)
        Me.btn_ok.ButtonImageOver = CType(resources.GetObject("btn_ok.ButtonImageOver"), System.Drawing.Bitmap)
        Me.btn_ok.ButtonShadowOffset = 0
        Me.btn_ok.ButtonStyleIsImage = True
        Me.btn_ok.Font = New System.Drawing.Font("Trebuchet MS", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_ok.IconAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.IconImage = CType(resources.GetObject("btn_ok.IconImage"), System.Drawing.Icon)
        Me.btn_ok.IconPaddingX = 6
        Me.btn_ok.IconPaddingY = 1
        Me.btn_ok.IconSize = ZalneNorControls.DraroFenButton.IconSizes.S24X24
        Me.btn_ok.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btn_ok.ImagePaddingX = 0
        Me.btn_ok.ImagePaddingY = 0
        Me.btn_ok.Location = New System.Drawing.Point(161, 95)
        Me.btn_ok.Name = "btn_ok"
        Me.btn_ok.Size = New System.Drawing.Size(77, 25)
        Me.btn_ok.SizeToLabel = False
        Me.btn_ok.TabIndex = 139
        Me.btn_ok.Text = "OK"
        Me.btn_ok.TextAlign = System.Drawing.ContentAlignment.TopRight
        Me.btn_ok.TextColorDefault = System.Drawing.Color.White
        Me.btn_ok.TextColorDisabled = System.Drawing.Color.DimGray
        Me.btn_ok.TextColorHover = System.Drawing.Color.White
        Me.btn_ok.TextColorNormal = System.Drawing.Color.White
        Me.btn_ok.TextPaddingX = 10
        Me.btn_ok.TextPaddingY = 4
        Me.btn_ok.TextShadowOffset = 0
        '
        'LicenseEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(341, 132)
        Me.ControlBox = False
        Me.Controls.Add(Me.btn_ok)
        Me.Controls.Add(Me.btn_cancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TextBox4)
        Me.Controls.Add(Me.TextBox3)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.TextBox1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.SteelBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "LicenseEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Enter License Key"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_cancel As ZalneNorControls.DraroFenButton
    Friend WithEvents btn_ok As ZalneNorControls.DraroFenButton
End Class
