Public Class XUninstall_Main
    Private msgWindow As XUninstall_Msg

#Region " Declares, Constructor,  Properties and Methods "
    ''' <summary>
    ''' Description: Constructor
    ''' </summary>
    Public Sub New()
        ' The whole command-line text is taken as one product name, for example ASX.
        XUninstall_Data.AppName = Microsoft.VisualBasic.Command()
        SetPaths()
        DisplayMessage()
    End Sub

#End Region

#Region "                 Public and Private Methods                  "

    ''' <summary>
    ''' Description: Display the message dialog and calls subroutine to uninstall apps.
    ''' </summary>
    Friend Sub DisplayMessage()

        'Calls uninstall routines
        If Not XUninstall_Data.AppName Is Nothing And Not XUninstall_Data.AppName.Trim = "" Then
            ' After the uninstall, End stops the process at once, so the main form never appears.
            ' With no argument this method returns and normal startup goes on.
            UninstallSelectedApp()

            'Show errors if any
            If XUninstall_Data.ErrorCount > 0 Then
                XUninstall_Error_Logging.ShowErrMsg()
            End If

            End
        End If
    End Sub

    ''' <summary>
    ''' Description: Controls the uninstall of the chosen application
    ''' </summary>
    Private Sub UninstallSelectedApp()
        'Uninstall the selected DraroFen app
        XUninstall_DraroFen.UninstallDraroFenApp()

        'Special case check: if bUninstallXEngine=TRUE then uninstall XEngine
        If XUninstall_Data.bUninstallXEngine Then
            XUninstall_Data.AppName = "XEngine"
            ' The nested call ends the process, so control never returns here. ErrorCount is not
            ' reset, so its dialog reports errors from both passes.
            DisplayMessage()
        End If
    End Sub

    Friend Shared Sub SetPaths()
        XUninstall_Data.XUninstallAppPath = System.Windows.Forms.Application.StartupPath
    End Sub

#End Region

End Class
