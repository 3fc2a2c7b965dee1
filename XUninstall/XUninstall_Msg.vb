''' <summary>
''' The uninstaller's own message dialog, shaped like Utility's Msg (XUninstall stands alone, as it
''' removes the other parts). Callers set Title, Message, MessageIcon and ButtonStyle before
''' showing it; ProgressStyle puts a progress bar in place of the buttons, moved by updateProgress.
''' </summary>
Public Class XUninstall_Msg
    Inherits Form

    ''' <summary>
    ''' OK is 0, so sResult starts as OK. Closing the form any way other than Cancel leaves
    ''' ButtonDialogResult at OK.
    ''' </summary>
    Public Enum eResult
        OK = 0
        Cancel = 1
    End Enum

    ''' <summary>
    ''' The order must match iconName in the Load handler, because the enum's value is used as the
    ''' index into that array.
    ''' </summary>
    Public Enum eMessageIcon
        msgInformation
        msgExclamation
        msgQuestion
        msgError
        msgProgress
    End Enum

    Public Enum eButtonStyle
        OkOnly
        OkCancel
        None
    End Enum

    Private ReadOnly lbl_Header As New Label With {.Location = New Point(44, 23), .Size = New Size(313, 41), .TextAlign = ContentAlignment.MiddleCenter,
                                                    .Font = New Font("Verdana", 9.75!, FontStyle.Bold), .ForeColor = Color.SteelBlue, .BackColor = Color.Transparent}
    Friend ReadOnly lbl_Message As New Label With {.Location = New Point(156, 64), .Size = New Size(201, 115), .Font = New Font("Verdana", 8.25!),
                                                    .ForeColor = Color.SteelBlue, .BackColor = Color.Transparent}
    Private ReadOnly pic_Icon As New PictureBox With {.Location = New Point(40, 64), .Size = New Size(110, 110), .SizeMode = PictureBoxSizeMode.StretchImage}
    ''' <summary>
    ''' The OK button starts at x 201, but Load moves it to Cancel's x 282 when ButtonStyle is
    ''' OkOnly.
    ''' </summary>
    Private WithEvents btn_OK As New Button With {.Text = "&OK", .Location = New Point(201, 182), .Size = New Size(75, 23)}
    Private WithEvents btn_Cancel As New Button With {.Text = "&Cancel", .Location = New Point(282, 182), .Size = New Size(75, 23)}
    Private ReadOnly pb_Progress As New ProgressBar With {.Location = New Point(44, 185), .Size = New Size(313, 18), .Visible = False}

    Private sResult As eResult
    ''' <summary>
    ''' Without a ButtonStyle set, both buttons are shown.
    ''' </summary>
    Private buttons As eButtonStyle = eButtonStyle.OkCancel

    Public Property Title As String
    Public Property MessageIcon As eMessageIcon
    ''' <summary>Shows a progress bar instead of the buttons.</summary>
    Public Property ProgressStyle As Boolean

    Public Sub New()
        Text = "XUninstall"
        FormBorderStyle = FormBorderStyle.None
        StartPosition = FormStartPosition.CenterScreen
        BackColor = Color.LightSteelBlue
        ClientSize = New Size(402, 226)
        Controls.AddRange(New Control() {lbl_Header, lbl_Message, pic_Icon, btn_OK, btn_Cancel, pb_Progress})
    End Sub

    Public Property Message As String
        Get
            Return lbl_Message.Text
        End Get
        Set(value As String)
            lbl_Message.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Load reads this value once. Setting it after the form is shown changes nothing on screen.
    ''' </summary>
    Public Property ButtonStyle As eButtonStyle
        Get
            Return buttons
        End Get
        Set(value As eButtonStyle)
            buttons = value
        End Set
    End Property

    Public ReadOnly Property ButtonDialogResult As eResult
        Get
            Return sResult
        End Get
    End Property

    ''' <summary>Moves the progress bar and shows what is being done in the heading.</summary>
    Public Sub updateProgress(ByVal percent As Integer, ByVal title As String)
        ' The bar keeps its default 0 to 100 range, and a Value outside that range throws.
        ' Clamping means 120 shows as 100 and -5 shows as 0.
        pb_Progress.Value = Math.Max(0, Math.Min(100, percent))
        lbl_Header.Text = title
        ' Refresh repaints the form straight away instead of waiting for the message loop to get
        ' to it.
        Refresh()
    End Sub

    Private Sub XUninstall_Msg_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' Title is copied into the heading only here. Later calls to updateProgress replace the
        ' heading with their own text.
        lbl_Header.Text = Title
        Dim resources As New System.ComponentModel.ComponentResourceManager(GetType(XUninstall_Msg))
        Dim iconName() As String = {"MsgInformation", "MsgExclamation", "MsgQuestion", "MsgError", "MsgProgress"}
        ' A value outside the enum falls back to index 0, the information icon. For example,
        ' CType(7, eMessageIcon) shows MsgInformation.
        pic_Icon.Image = CType(resources.GetObject(iconName(If(MessageIcon >= 0 AndAlso MessageIcon <= eMessageIcon.msgProgress, MessageIcon, 0))), Image)
        ' As in Msg: OkOnly puts OK in Cancel's place, None hides both.
        btn_Cancel.Visible = buttons = eButtonStyle.OkCancel AndAlso Not ProgressStyle
        btn_OK.Visible = buttons <> eButtonStyle.None AndAlso Not ProgressStyle
        If buttons = eButtonStyle.OkOnly Then btn_OK.Left = btn_Cancel.Left
        pb_Progress.Visible = ProgressStyle
    End Sub

    Private Sub btn_OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_OK.Click
        ' The result is stored before Close, so a caller can read ButtonDialogResult once the
        ' dialog has closed.
        sResult = eResult.OK
        Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btn_Cancel.Click
        sResult = eResult.Cancel
        Close()
    End Sub
End Class
