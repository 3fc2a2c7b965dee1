Imports System.IO

Public Class XUninstall_Error_Logging

    ''' <summary>
    ''' Description: All Error Logging Logic
    ''' </summary>
#Region "                 Declares, Constructor,  Properties and Methods                  "
    ''' <summary>
    ''' This holds the message only between LogError and WriteToLog.
    ''' </summary>
    Dim Shared errMessage As String

#End Region

    ''' <summary>
    ''' Description: Error logging subroutine
    ''' </summary>
    ''' <param name="message">String to write to the log</param>
    Public Shared Sub LogError(ByVal message As String)
        ' The count rises only after the write returns. If the log write fails, that exception
        ' goes to the caller and is not counted.
        errMessage = message
        WriteToLog()
        XUninstall_Data.ErrorCount += 1
    End Sub
    Private Shared Sub WriteToLog()
        LogMessage(errMessage, XUninstall_Data.AppName & "_error_log.txt")
    End Sub

    ''' <summary>
    ''' Description: General Logging subroutine
    ''' </summary>
    ''' <param name="Message">String to write to the log</param>
    ''' <param name="logname">Name of the log file</param>
    Public Shared Sub LogMessage(ByVal message As String, ByVal logname As String)
        ' Each product has its own log on the desktop, named after AppName. AppendText creates the
        ' file if it is missing. ShowErrMsg shows this same path.
        Using w As StreamWriter = File.AppendText(Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & logname)
            Log(message, w)
            w.Close()
        End Using
    End Sub
    Public Shared Sub Log(ByVal logMessage As String, ByVal w As TextWriter)
        Dim sTimeStamp As String
        ' Each entry starts with the time, then the date, both in the current culture's long
        ' formats.
        sTimeStamp = Date.Now.ToLongTimeString()
        sTimeStamp = sTimeStamp + " " + Date.Now.ToLongDateString()
        w.WriteLine(sTimeStamp & " - " & logMessage)

        ' Update the underlying file.
        w.Flush()
    End Sub

    ''' <summary>
    ''' Description: Displays the error message in a dialog
    ''' </summary>
    Friend Shared Sub ShowErrMsg()
        Dim strLogPath As String
        Dim currentStyle As XUninstall_Msg.eButtonStyle
        Dim currentIcon As XUninstall_Msg.eMessageIcon
        Dim errorMsg As New XUninstall_Msg

        currentIcon = XUninstall_Msg.eMessageIcon.msgError
        currentStyle = XUninstall_Msg.eButtonStyle.OkOnly
        ' This must match the file name LogMessage builds.
        strLogPath = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\" & XUninstall_Data.AppName & "_error_log.txt"

        errorMsg.Title = "XUninstall Errors!"
        errorMsg.Message = "There were " & XUninstall_Data.ErrorCount & " errors during attempted removal of some components, see error log here:" & vbCrLf & strLogPath & vbCrLf & "for details, normal uninstall of other components will continue..."
        errorMsg.ButtonStyle = currentStyle
        errorMsg.MessageIcon = currentIcon
        ' The dialog is modal, so the run waits here until OK is pressed.
        errorMsg.ShowDialog()

    End Sub
End Class
