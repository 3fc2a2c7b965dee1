Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports Utility

Public Class LoggingTests
    Implements IDisposable

    ''' <summary>
    ''' Each test instance gets a fresh file name; xUnit creates one instance per test and calls
    ''' Dispose after it, which deletes the file.
    ''' </summary>
    Private ReadOnly logFile As String = Path.Combine(Path.GetTempPath(), "utility-test-" & Guid.NewGuid.ToString & ".log")

    Public Sub Dispose() Implements IDisposable.Dispose
        File.Delete(logFile)
    End Sub

    <Fact>
    Public Sub Init_StartsFreshFileAndAddMessage_PrefixesTime()
        ' Leftover content from an earlier run; the count of two lines checks that Init starts the
        ' file fresh.
        File.WriteAllText(logFile, "old run" & vbCrLf)
        Logging.Init(logFile)
        Logging.AddMessage("Saved")
        Dim lines = File.ReadAllLines(logFile)
        Assert.Equal(2, lines.Length)
        Assert.Matches("^\d\d:\d\d:\d\d: Logging Initialized$", lines(0))
        Assert.Matches("^\d\d:\d\d:\d\d: Saved$", lines(1))
        ' The queue keeps each message with its time prefix and a CRLF ending.
        Assert.EndsWith(": Saved" & vbCrLf, Logging.MessageQueue)
    End Sub

    <Fact>
    Public Sub AddMessage_ErrorSuffixAndCategoryRouting()
        Logging.Init(logFile)
        ' Empties the queue so the count below starts from nothing.
        Logging.ClearMessageQueue()
        ' An error message gets " (Error)" appended, or "(Error) Source = …" with no space before
        ' it when a source is given.
        Logging.AddMessage("Bad", Logging.CategoryType.ErrorCategory)
        Logging.AddMessage("Worse", Logging.CategoryType.ErrorCategory, "Parser")
        ' Debug text reaches the file but not the queue, while the extra-debug and empty messages
        ' reach neither; the file then holds the Init line, Bad, Worse and "debug only", four
        ' lines.
        Logging.AddMessage("debug only", Logging.CategoryType.WeatherDebugCategory)
        Logging.AddMessage("nowhere", Logging.CategoryType.WeatherDebugExtraCategory)
        Logging.AddMessage("")
        Dim queue = Logging.MessageQueue.Split({vbCrLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(2, queue.Length)
        Assert.EndsWith(": Bad (Error)", queue(0))
        Assert.EndsWith(": Worse(Error) Source = Parser", queue(1))
        Dim lines = File.ReadAllLines(logFile)
        Assert.Equal(4, lines.Length)
        Assert.EndsWith(": debug only", lines(3))
        Logging.ClearMessageQueue()
        ' Once cleared, the queue is Nothing rather than an empty string.
        Assert.Null(Logging.MessageQueue)
    End Sub
End Class

Public Class MsgTests

    Private Function ShowMsg(style As Msg.eButtonStyle) As Msg
        ' Shown modeless so the test can inspect the controls and keep running.
        Dim box As New Msg With {.Title = "Title", .Message = "Text", .ButtonStyle = style, .MessageIcon = Msg.eMessageIcon.msgError}
        box.Show()
        Return box
    End Function

    <Fact>
    Public Sub OkOnly_MovesOkToCancelsPlace()
        Using box = ShowMsg(Msg.eButtonStyle.OkOnly)
            Dim cancel = UI.Find(Of Control)(box, "btn_Cancel")
            Assert.Equal(cancel.Left, UI.Find(Of Control)(box, "btn_OK").Left)
            ' Guards against a pass where both buttons simply sit at 0.
            Assert.NotEqual(0, cancel.Left)
            Assert.False(cancel.Visible)
            Assert.Equal("Text", UI.Find(Of Label)(box, "lbl_Message").Text)
            Assert.NotNull(UI.Find(Of PictureBox)(box, "pic_Icon").Image)
        End Using
    End Sub

    <Fact>
    Public Sub None_HidesBothButtons()
        Using box = ShowMsg(Msg.eButtonStyle.None)
            Assert.False(UI.Find(Of Control)(box, "btn_OK").Visible)
            Assert.False(UI.Find(Of Control)(box, "btn_Cancel").Visible)
        End Using
    End Sub

    <Theory>
    <InlineData("btn_OK", Msg.eResult.OK)>
    <InlineData("btn_Cancel", Msg.eResult.Cancel)>
    Public Sub EachButton_GivesItsResultAndCloses(button As String, expected As Msg.eResult)
        Using box = ShowMsg(Msg.eButtonStyle.OkCancel)
            UI.ClickOn(UI.Find(Of Control)(box, button))
            ' Either button sets its result and hides the form.
            Assert.Equal(expected, box.ButtonDialogResult)
            Assert.False(box.Visible)
        End Using
    End Sub
End Class

Public Class LicenseEntryTests

    Private Function Box(form As LicenseEntry, n As Integer) As TextBox
        ' The four key boxes are named TextBox1 to TextBox4.
        Return UI.Find(Of TextBox)(form, "TextBox" & n)
    End Function

    <Fact>
    Public Sub PastedKey_FillsFourBoxes_AndOkJoinsUpperCase()
        Using form As New LicenseEntry
            form.Show()
            ' A dashed key pasted into the first box is split across all four with its case kept;
            ' OK joins the parts with dashes, in upper case.
            Box(form, 1).Text = "abc123-DEF456-GHI789-jkl012"
            Assert.Equal({"abc123", "DEF456", "GHI789", "jkl012"}, {Box(form, 1).Text, Box(form, 2).Text, Box(form, 3).Text, Box(form, 4).Text})
            UI.ClickOn(UI.Find(Of Control)(form, "btn_ok"))
            Assert.Equal("ABC123-DEF456-GHI789-JKL012", form.ThisKey)
            Assert.False(form.Cancel)
        End Using
    End Sub

    <Fact>
    Public Sub BadPaste_KeepsSixCharacters_AndCancelLeavesNoKey()
        Using form As New LicenseEntry
            form.Show()
            Box(form, 2).Text = "XXXXXX"
            ' Twelve characters with no dashes are cut to the first six, and the next box is
            ' emptied, losing its earlier "XXXXXX".
            Box(form, 1).Text = "ABCDEFGHIJKL"
            Assert.Equal("ABCDEF", Box(form, 1).Text)
            Assert.Equal("", Box(form, 2).Text)
            UI.ClickOn(UI.Find(Of Control)(form, "btn_cancel"))
            Assert.True(form.Cancel)
            Assert.Null(form.ThisKey)
        End Using
    End Sub
End Class

Public Class MiscTests

    <Fact>
    Public Sub VerifyAssemblyExists_NeedsExactVersion()
        Dim name = GetType(Misc).Assembly.GetName()
        ' Only the exact version of an existing assembly counts.
        Assert.True(Misc.Verify_Assembly_Exists(name.Name, name.Version.ToString))
        Assert.False(Misc.Verify_Assembly_Exists(name.Name, "9.9.9.9"))
        Assert.False(Misc.Verify_Assembly_Exists("No.Such.Assembly", "1.0.0.0"))
    End Sub

    <Fact>
    Public Sub Paths_EndInASeparator()
        ' A backslash is appended only when missing, and Nothing passes through.
        Assert.Equal("C:\XEngine\", Misc.FormatPath("C:\XEngine"))
        Assert.Equal("C:\XEngine\", Misc.FormatPath("C:\XEngine\"))
        Assert.Null(Misc.FormatPath(Nothing))
        Dim appData = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)
        ' Get_AppData_Folder ends its path with a backslash, so backslashes become the platform
        ' separator before comparing on non-Windows systems.
        Assert.Equal(appData & Path.DirectorySeparatorChar, Misc.Get_AppData_Folder().Replace("\", Path.DirectorySeparatorChar))
    End Sub
End Class

Public Class InternetTests

    <Fact>
    Public Sub DownloadURLToString_ReturnsBody_OrNothing()
        Dim listener As New HttpListener
        Dim port = FreePort()
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Try
            ' GetContext blocks, so a background task serves exactly one request while the test
            ' downloads.
            Dim serve = Threading.Tasks.Task.Run(Sub()
                                                     Dim ctx = listener.GetContext()
                                                     Dim body = Text.Encoding.ASCII.GetBytes("KSEA 151753Z 18010KT")
                                                     ctx.Response.OutputStream.Write(body, 0, body.Length)
                                                     ctx.Response.Close()
                                                 End Sub)
            Assert.Equal("KSEA 151753Z 18010KT", Internet.DownloadURLToString("http://127.0.0.1:" & port & "/metar.txt"))
            ' Waits up to five seconds for the serving task before the listener stops.
            serve.Wait(5000)
        Finally
            listener.Stop()
        End Try
        ' Nothing listens on a fresh free port, so the failed download returns Nothing instead of
        ' throwing.
        Assert.Null(Internet.DownloadURLToString("http://127.0.0.1:" & FreePort() & "/none"))
    End Sub

    Private Function FreePort() As Integer
        ' Port 0 lets the system pick an unused port, which is read back and released for
        ' HttpListener to bind.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        Dim port = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
        Return port
    End Function
End Class
