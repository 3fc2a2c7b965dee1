''' <summary>
''' Shows a message dialog whose caller sets Message, Title, MessageIcon and ButtonStyle before
''' showing it. On load those values are copied into the header label, message label and icon
''' picture, and setUpButtons hides buttons to match the style. Clicking OK or Cancel records the
''' choice and closes the form, after which the caller reads ButtonDialogResult.
''' </summary>
Public Class Msg

    Public Enum eResult
        OK = 0
        Cancel = 1
    End Enum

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


#Region "Local Data Storage"
    Private sMessage As String
    Private sTitle As String
    ''' <summary>
    ''' Defaults to OkCancel, so both buttons show unless the caller picks another style.
    ''' </summary>
    Private buttons As eButtonStyle = eButtonStyle.OkCancel
    Dim appPath As String
    ''' <summary>
    ''' Holds 0 (OK) until a button is clicked, so a form closed any other way reports OK.
    ''' </summary>
    Private sResult As eResult
    ''' <summary>
    ''' Its default value 0 is msgInformation, so an unset icon shows the information image.
    ''' </summary>
    Private sIcon As eMessageIcon

#End Region

    ''' <summary>Sets/gets the message text</summary>
    ''' <remarks></remarks>
    Public Property Message() As String
        Get
            Message = sMessage
        End Get
        Set(ByVal Value As String)
            sMessage = Value
        End Set
    End Property


    ''' <summary>Sets/gets the dialog heading</summary>
    ''' <remarks></remarks>
    Public Property Title() As String
        Get
            Return sTitle
        End Get
        Set(ByVal Value As String)
            sTitle = Value
        End Set
    End Property

    ''' <summary>Sets/gets the button styles</summary>
    ''' <remarks></remarks>
    Public Property ButtonStyle() As eButtonStyle
        Get
            Return buttons
        End Get
        Set(ByVal Value As eButtonStyle)
            buttons = Value
        End Set
    End Property

    ''' <summary>Returns which button was pushed</summary>
    ''' <remarks></remarks>
    Public ReadOnly Property ButtonDialogResult() As eResult
        Get
            ' Only set by the two click handlers, so it is meaningful once the form has closed.
            Return sResult
        End Get
    End Property


    ''' <summary>Sets/gets the information icon</summary>
    ''' <remarks></remarks>
    Public Property MessageIcon() As eMessageIcon
        Get
            MessageIcon = sIcon
        End Get
        Set(ByVal Value As eMessageIcon)
            sIcon = Value

        End Set
    End Property

    Private Sub setUpButtons()
        Select Case buttons
            Case eButtonStyle.OkOnly
                btn_Cancel.Enabled = False
                btn_Cancel.Visible = False
                ' Moves OK into the position Cancel left empty.
                btn_OK.Left = btn_Cancel.Left
            ' Both buttons keep the state they were given in the designer.
            Case eButtonStyle.OkCancel
            ' Hides both buttons, so neither click handler can run and the result stays at its
            ' default.
            Case eButtonStyle.None
                btn_Cancel.Enabled = False
                btn_Cancel.Visible = False
                btn_OK.Enabled = False
                btn_OK.Visible = False
        End Select

        btn_Cancel.Update()
        btn_OK.Update()
    End Sub

#Region "Button Clicks"
    Private Sub btn_OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_OK.Click
        sResult = eResult.OK
        Me.Close()
    End Sub

    Private Sub btn_Cancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_Cancel.Click
        sResult = eResult.Cancel
        Me.Close()
    End Sub
#End Region

    ''' <summary>
    ''' The properties are read only here, so they must be set before the form loads; later changes
    ''' are not shown on the form.
    ''' </summary>
    Private Sub Msg_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        lbl_Header.Text = sTitle
        lbl_Message.Text = sMessage

        Select Case sIcon
            Case eMessageIcon.msgInformation
                pic_Icon.Image = My.Resources.Resource1.MsgInformation
            Case eMessageIcon.msgExclamation
                pic_Icon.Image = My.Resources.Resource1.MsgExclamation
            Case eMessageIcon.msgError
                pic_Icon.Image = My.Resources.Resource1.MsgError
            Case eMessageIcon.msgProgress
                pic_Icon.Image = My.Resources.Resource1.MsgProgress
            Case eMessageIcon.msgQuestion
                pic_Icon.Image = My.Resources.Resource1.MsgQuestion
            ' Covers an integer value cast to eMessageIcon that matches none of the five members.
            Case Else
                pic_Icon.Image = My.Resources.Resource1.MsgInformation
        End Select

        setUpButtons()

    End Sub

End Class
